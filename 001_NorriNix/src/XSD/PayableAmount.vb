' Maps the payable total of LegalMonetaryTotal: currencyID becomes an attribute and Text becomes
' the element content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: Numero positivo decimal
    ': Clase atributos:
    '  currencyID: "COP"  

    <XmlRoot(ElementName:="PayableAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class PayableAmount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        ''' <summary>
        ''' Text is written verbatim and is not parsed.
        ''' </summary>
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
