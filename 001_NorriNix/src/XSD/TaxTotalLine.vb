Namespace XSD

    ': Cardinalidad: 1
    ''' <summary>
    ''' Tax of one invoice line: the total tax amount and its subtotal per tax category.
    ''' </summary>
    <Serializable()> _
    Public Class TaxTotalLine
        ': Cardinalidad: 1
        Public Property TaxAmount As TaxAmount
        ': Cardinalidad: 1
        Public Property TaxSubtotal As TaxSubtotalLine
    End Class

    <Serializable()> _
    Public Class TaxSubtotalLine
        Public Property TaxableAmount As TaxableAmount
        Public Property TaxAmount As TaxAmount
        Public Property TaxCategory As TaxCategoryLine
    End Class

    <Serializable()> _
    Public Class TaxCategoryLine
        Public Property Percent As Decimal
        ': Cardinalidad: 0..1
        Public Property TaxExemptionReasonCode As TaxExemptionReasonCode
    End Class

End Namespace
