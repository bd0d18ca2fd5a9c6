' Base class for bindable data types: its constructor calls the derived class's Clear to set
' defaults, and NotifyPropertyChanged raises PropertyChanged with the given property name.
Option Explicit On 
Option Infer Off
Option Strict On

Imports System.ComponentModel

Public MustInherit Class TBaseType
    Implements INotifyPropertyChanged
    Public MustOverride Sub Clear()
    Public Sub New()
        Clear()
    End Sub
    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
End Class
