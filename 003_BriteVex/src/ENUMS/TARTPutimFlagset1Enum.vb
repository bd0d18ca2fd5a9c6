' Purchase is the zero value, so a value reads as Purchase exactly when the Reserve bit is clear.
Namespace ENUMS
    <Flags()> _
    Public Enum TARTPutimFlagset1Enum As Short
        Purchase = 0
        Reserve = 1
    End Enum
End Namespace
