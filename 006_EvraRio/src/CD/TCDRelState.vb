' String codes for five states, including created (CRE) and verify-blocked (VBK).
Namespace CD

  Public Class TCDRELState
    ' State
    Public Const cActive As String = "ACT"
    Public Const cBlocked As String = "BLK"
    Public Const cCreated As String = "CRE"
    Public Const cDeleted As String = "DEL"
    Public Const cVerifyBlocked As String = "VBK"
  End Class

End Namespace
