' Supplies a description attribute whose text is looked up from project resources by name.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Friend Class ma_DescriptionAttribute : Inherits DescriptionAttribute

    Public Sub New(ByVal ResourceName As String)
        MyBase.New( _
           My.Resources.ResourceManager.GetString(ResourceName))
    End Sub

End Class
