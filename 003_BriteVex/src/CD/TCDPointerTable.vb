' Holds one shared string constant whose text is Reserved.
Namespace CD
Public Class TCDPointerTable
    Public Const cReserved As String = "Reserved"
End Class
End Namespace
