' Adds a ChildrenCount value that announces its changes; Clear sets it to "0/0" after the base
' reset.
Imports WellaVan

Namespace EXT
<System.Serializable()> Public Class TRELGroupExt : Inherits BASE.TRELGROUPBase
    Private pvChildrenCount As String
    Public Property ChildrenCount() As String
        Get
            Return Me.pvChildrenCount
        End Get
        Set(value As String)
            Me.pvChildrenCount = value
            MyBase.NotifyPropertyChanged("ChildrenCount")
        End Set
    End Property

    Public Overrides Sub Clear()
        MyBase.Clear()
        ' ChildrenCount is stored as text, so the default is the string "0/0" and not a number.
        Me.ChildrenCount = "0/0"
    End Sub
End Class
End Namespace
