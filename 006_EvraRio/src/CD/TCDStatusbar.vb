' Three-letter codes for the locked-by, loading and ready status bar messages.
Namespace CD

    Public Class TCDStatusBar

        ' Message
        Public Const cLockedBy As String = "LCB"
        Public Const cLoading As String = "LOD"
        Public Const cReady As String = "RDY"

    End Class

End Namespace
