' General parameter codes numbered upward from the General group base 1000, so HideSearch is 1000,
' ReportPath 1001 and VIESEndpoint 1002.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS.PAR.REL.PARPA
  Public Enum GENERAL As Long
#Region "All"
    <ComponentModel.Description("Hide search")>
    HideSearch = PARPARGR.General + 0

    <ComponentModel.Description("Report path")>
    ReportPath = PARPARGR.General + 1

    <ComponentModel.Description("VIES endpoint")>
    VIESEndpoint = PARPARGR.General + 2
#End Region


  End Enum
End Namespace
#End If
