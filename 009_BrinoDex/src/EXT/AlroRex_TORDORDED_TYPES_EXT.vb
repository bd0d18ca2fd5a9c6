' Adds ways for the observable order collection to hold back change events during bulk edits, then
' send one Reset afterwards.
Namespace EXT
<Serializable()>
Partial Public Class TORDORDEDCollExt
    Inherits BrinoDex.BASE.TORDORDEDCollBase

End Class

<Serializable()>
Partial Public Class TORDORDEDCollObsExt
    Inherits BrinoDex.BASE.TORDORDEDCollObsBase


    Dim pvNotificationSupressed As Boolean = False
    Dim pvSupressNotification As Boolean = False
    Property SupressNotification() As Boolean
        Get
            Return pvSupressNotification
        End Get
        Set(ByVal value As Boolean)
            pvSupressNotification = value
            ' A Reset is raised only when an event was held back, so turning suppression off after
            ' no changes raises nothing.
            If Not pvSupressNotification Then
                If pvNotificationSupressed Then
                    OnCollectionChanged(New Specialized.NotifyCollectionChangedEventArgs(Specialized.NotifyCollectionChangedAction.Reset))
                    pvNotificationSupressed = False
                End If
            End If
        End Set
    End Property
    Protected Overrides Sub OnCollectionChanged(e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' The change is recorded and the base call is skipped, so no event fires for this edit.
        If SupressNotification Then pvNotificationSupressed = True : Return

        MyBase.OnCollectionChanged(e)
    End Sub

End Class

End Namespace
