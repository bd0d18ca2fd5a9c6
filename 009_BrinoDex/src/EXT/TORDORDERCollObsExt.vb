' Holds back collection-change events while suppression is on, then raises one reset event when it
' is switched off after changes were swallowed.
Option Strict Off
Option Explicit On

Imports BrinoDex.BASE

Namespace EXT


<Serializable()> _
Public Class TORDORDERCollObsExt : Inherits TORDORDERCollObsBase
    Private pvNotificationSupressed As Boolean = False
    Private pvSupressNotification As Boolean = False

    Public Property SupressNotification() As Boolean
        Get
            Return pvSupressNotification
        End Get
        Set(ByVal Value As Boolean)
            pvSupressNotification = Value
            ' Clearing the flag raises nothing unless a change was swallowed in the meantime.
            If pvSupressNotification = False AndAlso
                pvNotificationSupressed = True Then
                ' A reset makes listeners reread the whole list, since the individual changes were
                ' discarded.
                Me.OnCollectionChanged(New System.Collections.Specialized.NotifyCollectionChangedEventArgs(System.Collections.Specialized.NotifyCollectionChangedAction.Reset))
                pvNotificationSupressed = False
            End If
        End Set
    End Property

    Protected Overrides Sub OnCollectionChanged(ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If SupressNotification = True Then
            ' Remembers the swallowed change so the setter later sends a reset instead.
            pvNotificationSupressed = True
            Exit Sub
        End If
        MyBase.OnCollectionChanged(e)
    End Sub
End Class
End Namespace
