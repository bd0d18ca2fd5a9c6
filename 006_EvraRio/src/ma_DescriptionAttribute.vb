' Description attribute whose text is looked up by resource name in the project resources.
Imports System.ComponentModel
Imports System.Resources
Friend Class ma_DescriptionAttribute
    Inherits DescriptionAttribute


    Public Sub New(ByVal ResourceName As String)
        MyBase.New(My.Resources.ResourceManager.GetString(ResourceName))
    End Sub


End Class
