' Four Short states from -1 to 2, with IsDownLoading below IsNew.
Namespace ENUMS
  Public Enum TINVREPVNStateEnum As Short
    IsDownLoading = -1
    IsNew = 0
    IsActive = 1
    IsHandled = 2
  End Enum

End Namespace
