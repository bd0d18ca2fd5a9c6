' String codes for the editable and reserved states, and the XXX root marker.
Namespace CD

    Public Class TCDRelContyPointer
        'State
        Public Const cEditable As String = "EDT"
        Public Const cReserved As String = "RES"

        ' Root
        Public Const cRoot As String = "XXX"
    End Class

End Namespace
