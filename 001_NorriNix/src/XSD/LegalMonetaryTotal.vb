Namespace XSD

    ': Cardinalidad: 1 (solo para el Total FAC)

    <Serializable()> _
    Public Class LegalMonetaryTotal
        ': Cardinalidad: 1

        ': Valor Bruto de la Factura (sin IVA) - Bruto SIN IVA
        Public Property LineExtensionAmount As LineExtensionAmount
        ': Valor BASE de la Factura (para calcular IVA) - Bruto + Cargos.
        Public Property TaxExclusiveAmount As TaxExclusiveAmount

        ': Valor Bruto de la Factura (con IVA) - Bruto + Cargos + IVA
        Public Property TaxInclusiveAmount As TaxInclusiveAmount

        ': Totals item Allowances (cargos/descuentos a nivel de línea) en el documento.  - puede ser cargos y descuentos.
        Public Property AllowanceTotalAmount As AllowanceTotalAmount
        ': Totals item Charges (cargos/descuentos a nivel de documento) en el documento.  - puede ser cargos y descuentos.
        Public Property ChargeTotalAmount As ChargeTotalAmount

        ': Valor de PRE FACTUACION

        Public Property PrepaidAmount As PrepaidAmount

        ': Diferencia de rendondeo (NO PERMITIDA EN COLOMBIA)
        Public Property PayableRoundingAmount As PayableRoundingAmount

        ': Valor a PAGAR POR EL CLIENTE (FINAL)
        Public Property PayableAmount As PayableAmount
    End Class

End Namespace
