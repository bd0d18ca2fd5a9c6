' Map parameter codes offset from the Map group base 2000, giving Disable 2000, AddressLine 2001
' and Key 2002.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS.PAR.REL.PARPA
  Public Enum MAP As Long
    <ComponentModel.Description("Disable")> Disable = PARPARGR.Map + 0
    <ComponentModel.Description("Address line")> AddressLine = PARPARGR.Map + 1
    <ComponentModel.Description("Key")> Key = PARPARGR.Map + 2
  End Enum
End Namespace
#End If
