' Defines string constants for six table-type codes.
Namespace CD
Public Class TCDTableType
  Public Const cPRPAS As String = "PRPAS"
  Public Const cPRPGR As String = "PRPGR"
  Public Const cPRPIH As String = "PRPIH"
  Public Const cPRPIT As String = "PRPIT"
  Public Const cPRPPR As String = "PRPPR"
  Public Const cPRPVA As String = "PRPVA"
End Class
End Namespace
