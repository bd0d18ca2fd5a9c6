' Maps a UBL code element: ListID and ListAgencyID become the listID and listAgencyID attributes,
' and Text holds the code itself.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: 1
    ': Tablas por determinar
    ': Clase atributos:
    '   listID: "01"
    '   listAgencyID: "195
    <XmlRoot(ElementName:="TaxExemptionReasonCode", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class TaxExemptionReasonCode
        <XmlAttribute(AttributeName:="listID")> _
        Public Property ListID() As String
        ''' <summary>
        ''' Each attribute is independent, so one left Nothing is omitted on its own.
        ''' </summary>
        <XmlAttribute(AttributeName:="listAgencyID")> _
        Public Property ListAgencyID() As String
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
