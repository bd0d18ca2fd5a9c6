Namespace XSD

    ': Cardinalidad: 0..n 
    'Se usa si hay cargos/descuentos  a nivel de Línea
    <Serializable()> _
    Public Class AllowanceCharge
        ': Cardinalidad: 1 
        Public Property ChargeIndicator As Boolean
        ': Cardinalidad: 1 
        Public Property AllowanceChargeReasonCode As String
        ': Cardinalidad: 1 
        Public Property AllowanceChargeReason As String
        ': Cardinalidad: 0..1
        Public Property MultiplierFactorNumeric As Decimal
        ': Cardinalidad: 1
        Public Property Amount As Amount
        ': Cardinalidad: 0..1
        Public Property BaseAmount As BaseAmount

    End Class

End Namespace
