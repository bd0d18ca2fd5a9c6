' Maps two elements of the UBL common basic components namespace for XmlSerializer, each as one
' attribute plus the element's own text.
Imports System.Xml.Serialization

Namespace XSD

    <XmlRoot(ElementName:="PriceAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class PriceAmount
        <XmlAttribute(AttributeName:="currencyID")>
        Public Property CurrencyID As String
        <XmlText()>
        Public Property Text As String
    End Class

    <XmlRoot(ElementName:="BaseQuantity", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class BaseQuantity
        <XmlAttribute(AttributeName:="unitCode")>
        Public Property UnitCode As String
        ''' <summary>
        ''' The text is kept as a string, so quantities are neither parsed nor checked as numbers
        ''' here.
        ''' </summary>
        <XmlText()>
        Public Property Text As String
    End Class

End Namespace
