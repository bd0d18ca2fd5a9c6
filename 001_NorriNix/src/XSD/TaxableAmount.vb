' Maps a taxable-base amount element, writing currencyID as an attribute and Text as the element
' content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: Numero positivo decimal
    ': Clase atributos:
    '  currencyID: "COP" 
    <XmlRoot(ElementName:="TaxableAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class TaxableAmount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        ''' <summary>
        ''' Text is written verbatim, so the caller formats the decimal.
        ''' </summary>
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
