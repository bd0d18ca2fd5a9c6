' Documents parameter codes; CommunicationPath resolves to the Documents group base, 4000.
#If _MYTYPE <> "Empty" Then

Namespace ENUMS.PAR.REL.PARPA
  Public Enum DOCUMENTS As Long
#Region "All"
    <ComponentModel.Description("Communication path")>
    CommunicationPath = PARPARGR.Documents + 0
#End Region
  End Enum
End Namespace
#End If
