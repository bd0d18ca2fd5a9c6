' Extends the serializable TARTPACKQ record with a linked article object that raises a change
' notification when it is set, and keeps its two collection types unchanged.
Namespace EXT
'''<summary>
'''  TARTPACKQCollExt
''' </summary>
<Serializable()> _
Public Class TARTPACKQCollExt
    Inherits BriteVex.BASE.TARTPACKQCollBase
End Class
<Serializable()> _
Public Class TARTPACKQCollObsExt
    Inherits BriteVex.BASE.TARTPACKQCollObsBase
End Class
'''<summary>
'''  TARTPACKQExt
''' </summary>
<Serializable()> _
Public Class TARTPACKQExt
    Inherits BriteVex.BASE.TARTPACKQBase

    Private pvTARTArtic As TARTArticExt
    Public Property TARTArtic As TARTArticExt
        Get
            Return Me.pvTARTArtic
        End Get
        Set(ByVal value As TARTArticExt)
            Me.pvTARTArtic = value
            MyBase.NotifyPropertyChanged("TARTArtic")
        End Set
    End Property

    ''' <summary>
    ''' The article is replaced by a new empty instance before the base fields are cleared, so after
    ''' Clear TARTArtic is not Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        Me.TARTArtic = New TARTArticExt
        MyBase.Clear()
    End Sub

End Class
End Namespace
