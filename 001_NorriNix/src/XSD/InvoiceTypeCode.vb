' XmlSerializer mapping for the UBL InvoiceTypeCode element, with two optional list attributes and
' the code itself as element text, all in the CommonBasicComponents namespace.
Imports System.Xml.Serialization

Namespace XSD
    <XmlRoot(ElementName:="InvoiceTypeCode", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class InvoiceTypeCode
        <XmlAttribute(AttributeName:="listID")> Public Property ListID As String
        <XmlAttribute(AttributeName:="listAgencyID")> Public Property ListAgencyID As String
        <XmlText> Public Property Text As String
    End Class
End Namespace
