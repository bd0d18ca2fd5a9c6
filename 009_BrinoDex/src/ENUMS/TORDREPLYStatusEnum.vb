' Short codes 0, 1, 5 and 9; the zero default reads as Created.
Namespace ENUMS
    Public Enum TORDREPLYStatusEnum As Short
        Created = 0
        Activated = 1
        Reported = 5
        Finished = 9
    End Enum
End Namespace
