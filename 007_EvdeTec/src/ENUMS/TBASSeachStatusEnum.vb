' Short-backed status codes; an unset value defaults to zero, which is cActive.
Namespace ENUMS
Public Enum TBASSeachStatusEnum As Short
    cActive = 0
    cBlocked = 1
    cDeleted = 2
End Enum
End Namespace
