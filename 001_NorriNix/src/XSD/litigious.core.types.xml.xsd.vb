' Maps three UBL CommonBasicComponents-2 elements to classes that XmlSerializer can read and
' write, each holding its value as element text plus one attribute. The classes are independent
' and share only the namespace URI.
Imports System.Xml.Serialization

Namespace XSD

    <XmlRoot(ElementName:="PaymentMeansCode", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class PaymentMeansCode
        <XmlAttribute(AttributeName:="listID")> _
        Public Property ListID() As String
        <XmlText()> _
        Public Property Text() As String
    End Class

    <XmlRoot(ElementName:="Amount", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class Amount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        ''' <summary>
        ''' Text stays a string with no numeric parsing, so currencyID="EUR" with content 12.50
        ''' yields CurrencyID "EUR" and Text "12.50".
        ''' </summary>
        <XmlText()> _
        Public Property Text() As String
    End Class

    ''' <summary>
    ''' It has the same shape as Amount, but as a separate class it serializes under its own root
    ''' element name.
    ''' </summary>
    <XmlRoot(ElementName:="TaxAmount", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class TaxAmount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        <XmlText()> _
        Public Property Text() As String
    End Class

End Namespace
