' Holds one short status code string for the status bar.
Namespace CD
Public Class TCDStatusBar
    Public Const cReady As String = "RDY"
End Class
End Namespace
