' Holds three fixed pointer table name strings as constants, usable without an instance.
Namespace CD
Public Class TCDORDPointerTable

    Public Const cOrderOrder As String = "ORDORDER"
    Public Const cOrderOrded As String = "ORDORDED"
    Public Const cOrderPacka As String = "ORDPACKA"

    Public Sub New()

    End Sub

End Class
End Namespace
