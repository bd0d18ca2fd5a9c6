' XmlSerializer mapping for the UBL Note element, which writes LanguageID as the languageID
' attribute and Text as the element content.
Imports System.Xml.Serialization

Namespace XSD
    <XmlRoot(ElementName:="Note", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class Note
        <XmlAttribute(AttributeName:="languageID")> Public Property LanguageID As String
        <XmlText> Public Property Text As String
    End Class
End Namespace
