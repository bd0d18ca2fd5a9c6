' Extends the serializable TARTPUDIV record with a supplier name for display, which raises a
' change notification when it is set.
Namespace EXT
<Serializable()> _
Public Class TARTPUDIVCollExt
    Inherits BriteVex.BASE.TARTPUDIVCollBase
End Class
<Serializable()> _
Public Class TARTPUDIVCollObsExt
    Inherits BriteVex.BASE.TARTPUDIVCollObsBase
End Class
<Serializable()> _
Public Class TARTPUDIVExt
    Inherits BriteVex.BASE.TARTPUDIVBase

    Private pvSupplierName As String
    Public Property SupplierName As String
        Get
            Return Me.pvSupplierName
        End Get
        Set(ByVal value As String)
            Me.pvSupplierName = value
            MyBase.NotifyPropertyChanged("SupplierName")
        End Set
    End Property

    ''' <summary>
    ''' SupplierName is emptied first, through its setter, and then the base fields are cleared.
    ''' </summary>
    Public Overrides Sub Clear()
        Me.SupplierName = String.Empty
        MyBase.Clear()
    End Sub

End Class
End Namespace
