' Maps a UBL text element that carries a languageID attribute, with Text written as the element's
' content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: numero
    ': Clase atributos:
    '  languageID: "es"

    <XmlRoot(ElementName:="Description", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class Description
        ''' <summary>
        ''' The language code is a free string and is not checked here.
        ''' </summary>
        <XmlAttribute(AttributeName:="languageID")> _
        Public Property LanguageID() As String
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
