' Short-backed notification kinds, where zero, the default for unset values, is Undefined.
Namespace ENUMS
Public Enum TBASProcessingNotificationTypeEnum As Short
    Undefined = 0
    Message = 1
    Warning = 2
    Success = 3
    [Error] = 4
    Processing = 5
End Enum
End Namespace
