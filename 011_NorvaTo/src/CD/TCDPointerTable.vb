' Defines string constants for two pointer table names.
Namespace CD
Public Class TCDPointerTable
  Public Const cPRPPrpGr As String = "PRPPRPGR"
  Public Const cPRPPrpPr As String = "PRPPRPPR"
End Class
End Namespace
