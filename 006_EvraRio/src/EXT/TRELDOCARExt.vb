' Extends the base record with a FullPath value and a CanDelete flag, and leaves the two
' collection types unchanged. CanDelete is computed from fldStateCd, so the overridden fldStateCd
' setter announces CanDelete whenever the state code is written.
Namespace EXT
<System.Serializable()> Public Class TRELDOCARCollExt : Inherits BASE.TRELDOCARCollBase
End Class

<System.Serializable()>
Public Class TRELDOCARCollObsExt : Inherits BASE.TRELDOCARCollObsBase
End Class

<System.Serializable()> Public Class TRELDOCARExt : Inherits BASE.TRELDOCARBase
    Private pvFullPath As String
    Public Property FullPath() As String
        Get
            Return pvFullPath
        End Get
        Set(ByVal value As String)
            pvFullPath = value
            MyBase.NotifyPropertyChanged("FullPath")
        End Set
    End Property

    ''' <summary>
    ''' Returns False only when fldStateCd is 1; for example, 0 or 2 give True.
    ''' </summary>
    Public ReadOnly Property CanDelete As Boolean
        Get
            If Me.fldStateCd = 1 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Overrides Property fldStateCd As Short
        Get
            Return MyBase.fldStateCd
        End Get
        Set(value As Short)
            MyBase.fldStateCd = value
            ' Without this notice, bound views would keep showing the old CanDelete after the
            ' state changes.
            MyBase.NotifyPropertyChanged("CanDelete")
        End Set
    End Property
End Class
End Namespace
