#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Keys run consecutively from 10650, so ICOrderLocationPassword is 10655.
  ''' </summary>
  <ma_Description("Intercompany")>
  Public Enum INTERCOMPANY As Long
    ''' <summary>
    ''' Only TargetCategory is fixed, and every later key follows by position.
    ''' </summary>
    <ma_Description("Target_category_for_IC_orders")> TargetCategory = 10650
    <ma_Description("Identifier_for_IC_Clients")> MyUniqueId
    <ma_Description("Import_export_path_for_IC_orde")> ICOrderLocationType
    ''' <summary>
    ''' The descriptions of the location members differ only by a trailing 0, 1 or 2, which keeps
    ''' each text unique. Here ICOrderLocationPath is 10653.
    ''' </summary>
    <ma_Description("Import_export_path_for_IC_orde0")> ICOrderLocationPath
    <ma_Description("Import_export_path_for_IC_orde1")> ICOrderLocationUser
    <ma_Description("Import_export_path_for_IC_orde2")> ICOrderLocationPassword
  End Enum
End Namespace
#End If
