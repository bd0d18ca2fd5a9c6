' Maps the prepaid amount of LegalMonetaryTotal, with currencyID as an attribute and Text as the
' element content.
Imports System.Xml.Serialization

Namespace XSD

    ': Cardinalidad: Numero positivo decimal
    ': Clase atributos:
    '  currencyID: "COP"   

    <XmlRoot(ElementName:="PrepaidAmount", Namespace:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")> _
    Public Class PrepaidAmount
        <XmlAttribute(AttributeName:="currencyID")> _
        Public Property CurrencyID() As String
        ''' <summary>
        ''' Text goes out verbatim, so format it before assigning it.
        ''' </summary>
        <XmlText()> _
        Public Property Text As String
    End Class

End Namespace
