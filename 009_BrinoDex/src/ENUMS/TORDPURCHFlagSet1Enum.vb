' Bits 1 and 2, so setting both gives 3.
Namespace ENUMS
    Public Enum TORDPURCHFlagSet1Enum As Long
        ProductionStop = 1
        KeepOrCancelOrder = 2
    End Enum
End Namespace
