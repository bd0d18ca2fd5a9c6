' Two-state Short item state, IsNew 0 and IsHandled 1.
Namespace ENUMS
  Public Enum TINVEXPITStateEnum As Short
    IsNew = 0
    IsHandled = 1
  End Enum
End Namespace
