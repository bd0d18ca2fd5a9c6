' Maps the rounding amount of LegalMonetaryTotal, writing currencyID as an attribute and Text as
' the element content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: Numero positivo decimal
    ': Clase atributos:
    '  currencyID: "COP"   

    <XmlRoot(ElementName:="PayableRoundingAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class PayableRoundingAmount
        ''' <summary>
        ''' If this is left Nothing, the attribute is omitted.
        ''' </summary>
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
