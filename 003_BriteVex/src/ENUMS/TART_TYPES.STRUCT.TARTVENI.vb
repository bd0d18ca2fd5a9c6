' Zero-based release types; TARTRepVNTypeEnum numbers the same names from 1.
Namespace ENUMS
    Public Enum TARTReleaseTypeEnum As Short
        Purchase = 0
        Sales = 1
        Languages = 2
        Properties = 3
    End Enum
End Namespace
