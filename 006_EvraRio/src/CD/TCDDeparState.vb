' String codes for the active, blocked and deleted states of a Depar record.
Namespace CD

    Public Class TCDDeparState
        ' State
        Public Const cActive As String = "ACT"
        Public Const cBlocked As String = "BLK"
        Public Const cDeleted As String = "DEL"
    End Class

End Namespace
