' String codes marking a pointer as editable or reserved, or as the XXX root.
Namespace CD

    Public Class TCDClass1Pointer
        ' State
        Public Const cEditable As String = "EDT"
        Public Const cReserved As String = "RES"
        Public Const cRoot As String = "XXX"
    End Class

End Namespace
