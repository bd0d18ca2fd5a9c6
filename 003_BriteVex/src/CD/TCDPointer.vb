' Reservation flag values 0 and 1, plus one table-dot-field key string.
Namespace CD
Public Class TCDPointer
    Public Const cNonReserved As Short = 0
    Public Const cReserved As Short = 1
    Public Const cPACKQPackqID As String = "PACKQ.PackqID"
End Class
End Namespace
