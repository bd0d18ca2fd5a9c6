' BOTH is 3, the bitwise Or of LOCALREPLA (1) and GLOBALREPLA (2).
Namespace ENUMS
    Public Enum TARTReplaLocalGlobaleEnum As Short
        LOCALREPLA = 1
        GLOBALREPLA = 2
        BOTH = 3
    End Enum

End Namespace
