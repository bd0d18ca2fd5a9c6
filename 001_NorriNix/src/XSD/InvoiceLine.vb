' Groups the parts of one invoice line, with each property holding a child element type from this
' namespace.
Namespace XSD

    ': Cardinalidad: 1..300

    Partial Public Class InvoiceLine
        ''' <summary>
        ''' ID serializes as a plain child element with no attributes.
        ''' </summary>
        Public Property ID As String
        Public Property InvoicedQuantity As InvoicedQuantity
        Public Property LineExtensionAmount As LineExtensionAmount
        Public Property TaxTotal As TaxTotalLine
        Public Property Item As ItemLine
        Public Property Price As Price
        Public Property AllowanceCharge As AllowanceCharge
    End Class
End Namespace
