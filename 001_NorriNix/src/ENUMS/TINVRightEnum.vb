' The right codes 100 and 101 use System.ComponentModel.Description text rather than
' ma_Description keys.
Namespace ENUMS
  Public Enum TINVRightEnum As Long
    <System.ComponentModel.Description("Open Category price groups")> CATEGORYPRICEGROUPS_CanOpen = 100
    <System.ComponentModel.Description("Edit category price groups")> CATEGORYPRICEGROUPS_CanEdit = 101
  End Enum

End Namespace
