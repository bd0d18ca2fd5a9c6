' Maps a UBL quantity element, writing UnitCode as the unitCode attribute and Text as the element
' content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: numero positivo decimal
    ': Clase atributos: 
    '  unitCode: "NAR": Unidad

    <XmlRoot(ElementName:="InvoicedQuantity", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class InvoicedQuantity
        <XmlAttribute(AttributeName:="unitCode")> _
        Public Property UnitCode() As String
        ''' <summary>
        ''' The quantity stays a string, and no number parsing is done.
        ''' </summary>
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
