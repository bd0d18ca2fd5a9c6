' Short brand state; a default value of 0 reads as IsDisabled.
Namespace ENUMS
    Public Enum TARTBrandStateCdEnum As Short
        IsDisabled = 0
        IsActive = 1
    End Enum
End Namespace
