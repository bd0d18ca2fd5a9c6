' License parameter codes; Path takes the License group base value, 5000.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS.PAR.REL.PARPA

  Public Enum LICENSE As Long
#Region "All"
    <ComponentModel.Description("Path")>
    Path = PARPARGR.License + 0
#End Region
  End Enum
End Namespace
#End If
