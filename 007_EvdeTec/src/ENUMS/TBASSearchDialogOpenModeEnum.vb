' Short-backed open modes; an unset value defaults to zero, which is cBasic.
Namespace ENUMS
Public Enum TBASSearchDialogOpenModeEnum As Short
    cBasic = 0
    cExtended = 1
End Enum
End Namespace
