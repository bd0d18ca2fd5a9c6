' String codes marking a parent type as editable or reserved.
Namespace CD

    Public Class TCDParentType
        ' ParentType
        Public Const cEditable As String = "EDT"
        Public Const cReserved As String = "RES"
    End Class


End Namespace
