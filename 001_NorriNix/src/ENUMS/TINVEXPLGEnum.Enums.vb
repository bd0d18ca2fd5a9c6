' Two-state Short status, Open 0 and Handled 1.
Namespace ENUMS

  Public Enum TINVEXPLGStatusEnum As Short
    Open = 0
    Handled = 1
  End Enum

End Namespace
