' Maps a classification code element and an amount element for XmlSerializer; each class reads its
' attributes and text content as plain strings, with no validation.
Imports System.Xml.Serialization

Namespace XSD

    <XmlRoot(ElementName:="ItemClassificationCode", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class ItemClassificationCode
        ''' <summary>
        ''' An attribute left as Nothing is not written on serialization, and an attribute absent
        ''' from the input deserializes to Nothing.
        ''' </summary>
        <XmlAttribute(AttributeName:="listAgencyID")>
        Public Property ListAgencyID As String
        <XmlAttribute(AttributeName:="listID")>
        Public Property ListID As String
        <XmlText()>
        Public Property Text As String

    End Class

    <XmlRoot(ElementName:="BaseAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class BaseAmount
        <XmlAttribute(AttributeName:="currencyID")>
        Public Property CurrencyID As String
        <XmlText()>
        Public Property Text As String
    End Class

End Namespace
