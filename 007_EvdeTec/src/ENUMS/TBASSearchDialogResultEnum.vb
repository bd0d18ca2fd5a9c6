' Short-backed dialog results; an unset value defaults to zero, which is cCancel.
Namespace ENUMS
Public Enum TBASSearchDialogResultEnum As Short
    cCancel = 0
    cOpen = 1
    cOpenInTab = 2
    cAdd = 3

End Enum
End Namespace
