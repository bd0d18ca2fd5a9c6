' Holds four fixed pointer name strings as constants, read without creating an instance.
Namespace CD
Public Class TCDORDPointer
    Public Const cOrderId As String = "OrderId"
    Public Const cUniqueId As String = "UniqueId"
    Public Const cPackaId As String = "PackaId"
    Public Const cCategoryId As String = "CategoryId"

    Public Sub New()

    End Sub

End Class
End Namespace
