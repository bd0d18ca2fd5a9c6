' Short-backed dialog modes; an unset value defaults to zero, which is cUndefined.
Namespace ENUMS
Public Enum TBASSearchDialogModeEnum As Short
    cUndefined = 0
    cTree = 1
    cCategory = 2
End Enum
End Namespace
