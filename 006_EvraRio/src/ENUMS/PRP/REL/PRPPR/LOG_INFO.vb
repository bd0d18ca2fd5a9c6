' Log property codes starting at the group value 10220; members without values count upward, so
' CreationUser is 10221, LastChangedDateTime 10222 and LastChangedUser 10223.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("Log_information")>
  Public Enum LOG_INFO As Long
    <ma_Description("Creation_date_and_time")> CreationDateTime = 10220
    <ma_Description("Creation_user")> CreationUser
    <ma_Description("Last_changed_date_and_time")> LastChangedDateTime
    <ma_Description("Last_changed_user")> LastChangedUser
  End Enum
End Namespace
#End If
