' An empty class; it has only a parameterless constructor.
Namespace CD
Public Class TCDORDRight

    Public Sub New()

    End Sub

End Class
End Namespace
