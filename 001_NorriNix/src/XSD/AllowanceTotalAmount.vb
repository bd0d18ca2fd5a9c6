' Maps a UBL amount element, writing currencyID as an attribute and Text as the element content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: Numero positivo decimal
    ': Clase atributos:
    '  currencyID: "COP"   

    <XmlRoot(ElementName:="AllowanceTotalAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class AllowanceTotalAmount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        ''' <summary>
        ''' Text is not parsed, so the decimal format rests on the caller.
        ''' </summary>
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
