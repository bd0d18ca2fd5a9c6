' Selects Id (0) or Name (1); an unset value reads as Id.
Namespace ENUMS
    Public Enum TARTMoveModeEnum As Short
        Id = 0
        Name = 1
    End Enum
End Namespace
