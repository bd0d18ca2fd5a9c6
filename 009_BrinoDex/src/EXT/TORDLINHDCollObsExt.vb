' Lets callers batch changes to the collection. While SupressNotification is True,
' OnCollectionChanged drops each event and records that one was missed. Setting it back to False
' then raises a single Reset, but only if something was missed. Callers should set it to True
' before bulk edits and to False after them, or listeners never hear of the changes.
Imports System.Collections.Specialized

Imports CalsaZo00T

Namespace EXT


<Serializable()> _
Public Class TORDLINHDCollObsExt
    Inherits BASE.TORDLINHDCollObsBase

#Region "PRIVATE"
    ''' <summary>
    ''' Set when an event is dropped; cleared once the Reset has been raised.
    ''' </summary>
    Private pvNotificationSupressed As Boolean = False
    Private pvSupressNotification As Boolean = False

#End Region

#Region "PUBLIC"
    Public Property SupressNotification() As Boolean
        Get
            SupressNotification = pvSupressNotification
        End Get
        Set(ByVal Value As Boolean)
            pvSupressNotification = Value
            ' Reset is sent because the individual events are gone and listeners must re-read the
            ' whole collection; since suppression is already off, the call reaches the base.
            If Not pvSupressNotification AndAlso pvNotificationSupressed Then
                OnCollectionChanged(New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset))
                pvNotificationSupressed = False
            End If
        End Set
    End Property

    Protected Overrides Sub OnCollectionChanged(ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' While suppressing, the event is dropped and only its occurrence is kept.
        If SupressNotification Then
            pvNotificationSupressed = True
        Else
            MyBase.OnCollectionChanged(e)
        End If
    End Sub

#End Region

End Class


End Namespace
