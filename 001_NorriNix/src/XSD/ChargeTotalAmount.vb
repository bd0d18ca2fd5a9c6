' Has the same shape as the other amount types: CurrencyID serializes as the currencyID attribute
' and Text as the element's content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: Numero positivo decimal
    ': Clase atributos:
    '  currencyID: "COP"   

    <XmlRoot(ElementName:="ChargeTotalAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class ChargeTotalAmount
        ''' <summary>
        ''' A Nothing value leaves the attribute out of the XML.
        ''' </summary>
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
