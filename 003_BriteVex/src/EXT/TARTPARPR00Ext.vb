Namespace EXT
<Serializable()> _
Public Class TARTPARPRCollExt
    Inherits BriteVex.BASE.TARTPARPRCollBase
End Class
<Serializable()> _
Public Class TARTPARPRCollObsExt
    Inherits BriteVex.BASE.TARTPARPRCollObsBase
End Class

''' <summary>
''' Extends the base record with a CompanyName value that takes part in change notification,
''' clearing and deep cloning.
''' </summary>
<Serializable()> _
Public Class TARTPARPRExt
    Inherits BriteVex.BASE.TARTPARPRBase
    Private pvCompanyName As String
    Public Property CompanyName As String
        Get
            Return Me.pvCompanyName
        End Get
        Set(ByVal value As String)
            Me.pvCompanyName = value
            ' The notification is raised after the field is stored, so handlers that read
            ' CompanyName see the new value, and it fires on every set, even when the value is
            ' unchanged.
            MyBase.NotifyPropertyChanged("CompanyName")
        End Set
    End Property

    Public Overrides Sub Clear()
        ' Resets to String.Empty rather than Nothing before the base clears its own fields, and
        ' setting through the property also raises a change notification.
        CompanyName = String.Empty
        MyBase.Clear()
    End Sub
    ''' <summary>
    ''' CompanyName is declared in this class, so it is copied explicitly after the base clone.
    ''' </summary>
    Public Overrides Function DeepClone() As TARTPARPRExt
        Dim LvResult As New TARTPARPRExt
        LvResult = MyBase.DeepClone()
        LvResult.CompanyName = Me.CompanyName
        Return LvResult
    End Function
End Class
End Namespace
