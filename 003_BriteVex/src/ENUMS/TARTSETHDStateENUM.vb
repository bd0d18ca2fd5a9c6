' Header states by rising value; 2, 6, 7 and 8 are not used.
Imports DrameLia_TYPES.ATT
Namespace ENUMS
    Public Enum TARTSETHDStateENUM As Short
        NotConverted = 1
        InProcess = 3
        HasError = 4
        Converted = 5
        Finished = 9
    End Enum
End Namespace
