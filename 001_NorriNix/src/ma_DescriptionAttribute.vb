''' <summary>
''' Supplies a Description text looked up by resource name in the project resources.
''' </summary>
Friend Class ma_DescriptionAttribute
    Inherits System.ComponentModel.DescriptionAttribute

    Public Sub New(ByVal ResourceName As String)
        MyBase.New(My.Resources.ResourceManager.GetString(ResourceName))
    End Sub

End Class
