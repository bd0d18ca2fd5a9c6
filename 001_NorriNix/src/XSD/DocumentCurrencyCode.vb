' XmlSerializer mapping for the UBL DocumentCurrencyCode element, where ListID and ListAgencyID
' become attributes, Text becomes the element content, and an attribute left as Nothing is not
' written.
Imports System.Xml.Serialization

Namespace XSD
    <XmlRoot(ElementName:="DocumentCurrencyCode", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class DocumentCurrencyCode
        <XmlAttribute(AttributeName:="listID")> Public Property ListID As String
        <XmlAttribute(AttributeName:="listAgencyID")> Public Property ListAgencyID As String
        <XmlText> Public Property Text As String
    End Class
End Namespace
