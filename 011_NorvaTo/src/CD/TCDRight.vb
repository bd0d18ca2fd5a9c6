' Defines string constants naming the edit, edit-id and open rights.
Namespace CD
Public Class TCDRight
    Public Const cMNMProperty_Edit As String = "MNMProperty_Edit"
    Public Const cMNMProperty_EditId As String = "MNMProperty_EditId"
    Public Const cMNMProperty_Open As String = "MNMProperty_Open"
End Class
End Namespace
