' Adds an integer ChildrenCount that announces its changes; Clear sets it to 0 and the state code
' to "ACT" after the base reset.
Imports WellaVan

Namespace EXT
<System.Serializable()> Public Class TRELResgrExt : Inherits BASE.TRELRESGRBase
    Private pvChildrenCount As Integer
    Public Property ChildrenCount() As Integer
        Get
            Return Me.pvChildrenCount
        End Get
        Set(value As Integer)
            Me.pvChildrenCount = value
            MyBase.NotifyPropertyChanged("ChildrenCount")
        End Set
    End Property

    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.ChildrenCount = 0
        Me.fldStateCd = "ACT"
    End Sub
End Class
End Namespace
