' Base class whose NotifyPropertyChanged raises PropertyChanged with the given name; subclasses
' call it from their property setters.
Imports System.ComponentModel

Public Class PBLMainBase
  Implements INotifyPropertyChanged

  Public Sub New()

  End Sub

  Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
  Protected Sub NotifyPropertyChanged(ByVal info As String)
    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
  End Sub

End Class
