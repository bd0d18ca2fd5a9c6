#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Keys run consecutively from 11000, so DocumentPath is 11011. The next group, UBL, begins at
  ''' 11100.
  ''' </summary>
  <ma_Description("Parcel_label")>
  Public Enum PARCEL As Long
    ''' <summary>
    ''' Every key after LabelType comes from its position. Password is 11002, APIKey 11007 and
    ''' TourCode 11010.
    ''' </summary>
    <ma_Description("Label_type")> LabelType = 11000
    <ma_Description("Account")> Account
    <ma_Description("Password")> Password
    <ma_Description("ServerPort")> ServerPort
    <ma_Description("UserId")> UserId
    <ma_Description("ServerPath")> ServerPath
    <ma_Description("ServerHost")> ServerHost
    <ma_Description("APIKey")> APIKey
    <ma_Description("ClientCode")> ClientCode
    <ma_Description("AgencyCode")> AgencyCode
    <ma_Description("TourCode")> TourCode
    ''' <summary>
    ''' An insertion anywhere above this line shifts DocumentPath and the members after the
    ''' insertion up by one. A member appended here takes 11012.
    ''' </summary>
    <ma_Description("DocumentPath")> DocumentPath
  End Enum
End Namespace
#End If
