#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  ''' <summary>
  ''' Reporting is 10800; Report_1 to Report_5 take 10801 to 10805.
  ''' </summary>
  <ma_Description("Reporting")>
  Public Enum REPORTING As Long
    <ma_Description("Reporting")> Reporting = 10800
    ''' <summary>
    ''' Report_1 to Report_5 follow Reporting by position. A slot appended after Report_5 would take
    ''' 10806 without renumbering the others.
    ''' </summary>
    <ma_Description("Report_1")> Report_1
    <ma_Description("Report_2")> Report_2
    <ma_Description("Report_3")> Report_3
    <ma_Description("Report_4")> Report_4
    <ma_Description("Report_5")> Report_5
  End Enum
End Namespace

#End If
