' A service context that carries a relation uid and raises a change notification whenever it is
' set, so bound listeners can refresh.
Imports System.ComponentModel

''' <summary>                                                                                                                          
''' Kapselkasse für alle Dienste von Assembly Domain                                                                                  
''' </summary>
Public Class GLBServiceContextBase
    Implements INotifyPropertyChanged

    Private pvRelationUid As String

    Public Sub New()

    End Sub
    Public Property RelationUid As String
        Get
            Return pvRelationUid
        End Get
        Set(Value As String)
            pvRelationUid = Value
            ' Fires on every assignment, even when the value is unchanged. Before the first set,
            ' RelationUid is Nothing.
            NotifyPropertyChanged("RelationUid")
        End Set
    End Property
    Protected Sub NotifyPropertyChanged(name As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
