' Short codes 0 to 3; the zero default is Active.
Namespace ENUMS
    Public Enum TORDTGSUPStateENUM As Short
        Active = 0
        Deactivated = 1
        PreviousActive = 2
        PreviousDeactivated = 3
    End Enum
End Namespace
