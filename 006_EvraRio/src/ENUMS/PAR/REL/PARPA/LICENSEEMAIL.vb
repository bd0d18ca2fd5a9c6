' License email parameter codes offset from base 6000: Subject is 6000 and Body 6001.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS.PAR.REL.PARPA

  Public Enum LICENSEEMAIL As Long
#Region "All"
    <ComponentModel.Description("Subject")>
    Subject = PARPARGR.LicenseEmail + 0

    <ComponentModel.Description("Body")>
    Body = PARPARGR.LicenseEmail + 1
#End Region
  End Enum
End Namespace
#End If
