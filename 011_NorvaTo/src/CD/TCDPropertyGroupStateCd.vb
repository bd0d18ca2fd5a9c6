' Defines the three-letter codes for the active, blocked and deleted states.
Namespace CD
Public Class TCDPropertyGroupStateCd
  Public Const Active As String = "ACT"
  Public Const Blocked As String = "BLK"
  Public Const Deleted As String = "DEL"
End Class
End Namespace
