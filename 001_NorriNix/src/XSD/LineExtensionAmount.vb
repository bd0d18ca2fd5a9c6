' Maps an amount element used by both InvoiceLine and LegalMonetaryTotal. XmlRoot's name and
' namespace apply only when this type is serialized alone; when nested, the referencing property's
' name is used.
Imports System.Xml.Serialization

Namespace XSD

    ': Clase atributos:
    '  currencyID: "COP"

    ': Cardinalidad: Numero positivo decimal
    <XmlRoot(ElementName:="LineExtensionAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class LineExtensionAmount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        ''' <summary>
        ''' Text is written verbatim as the element content.
        ''' </summary>
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
