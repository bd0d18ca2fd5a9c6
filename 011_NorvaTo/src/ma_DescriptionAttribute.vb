''' <summary>
''' A description attribute whose text is looked up in the project resources by resource name.
''' </summary>
Friend Class ma_DescriptionAttribute
    Inherits System.ComponentModel.DescriptionAttribute

    Public Sub New(ByVal ResourceName As String)
        MyBase.New(My.Resources.Resources.ResourceManager.GetString(ResourceName))
    End Sub

End Class
