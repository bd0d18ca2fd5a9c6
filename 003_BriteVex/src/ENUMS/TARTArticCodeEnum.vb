' Short-based enum with two values: NoIntCode is 0, IntCode is 1.
Namespace ENUMS
    Public Enum TARTArticCodeEnum As Short
        NoIntCode = 0
        IntCode = 1
    End Enum
End Namespace
