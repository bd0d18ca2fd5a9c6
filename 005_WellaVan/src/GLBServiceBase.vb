' An abstract base for service classes that gives each subclass property change notification
' through one protected helper.
Imports System.ComponentModel

''' <summary>                                                                                                                          
''' Kapselkasse für alle Dienste                                                                       
''' </summary>
Public MustInherit Class GLBServiceBase
    Implements INotifyPropertyChanged

    Protected Sub New()

    End Sub
    ''' <summary>
    ''' Handles Commit of properties
    ''' </summary>

    Protected Sub NotifyPropertyChanged(name As String)
        ' RaiseEvent does nothing when no handler is attached; attached handlers run synchronously
        ' on the caller's thread.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

End Class
