' Marked Flags, holding Active as the single bit 1 and NotActive as 0.
Imports DrameLia_TYPES.ATT
Namespace ENUMS
    <Flags()> _
    Public Enum TARTTransStateCodeEnum As Short
        NotActive = 0
        Active = 1
    End Enum
End Namespace
