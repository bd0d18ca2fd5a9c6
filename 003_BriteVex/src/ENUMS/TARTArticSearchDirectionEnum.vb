' Short-based search direction; no member is 0, so a default variable matches neither.
Namespace ENUMS
    Public Enum TARTArticSearchDirectionEnum As Short
        Forward = 1
        Backward = 2
    End Enum
End Namespace
