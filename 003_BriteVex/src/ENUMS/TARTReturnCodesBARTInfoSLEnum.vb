' Holds one return code, -103, the same value as TBARTPriceSLEnum.NoReposPathFound.
Namespace ENUMS
    Public Enum TARTReturnCodesBARTInfoSLEnum As Short
        FileNotFound = -103
    End Enum
End Namespace
