' Maps the tax-exclusive total of LegalMonetaryTotal, writing currencyID as an attribute and Text
' as the element content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: Numero positivo decimal
    ': Clase atributos:
    '  currencyID: "COP

    <XmlRoot(ElementName:="TaxExclusiveAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class TaxExclusiveAmount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        ''' <summary>
        ''' There is no numeric check; the string is written as given.
        ''' </summary>
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
