' Observable list of TArticleTopSalesType whose collection-change events can be held back while
' SupressNotification is True.
Namespace TYPES
Public Class TArticleTopSalesCollObsType
    Inherits ObjectModel.ObservableCollection(Of TArticleTopSalesType)

    ''' <summary>
    ''' Set when an event was swallowed, so that turning suppression off knows whether a catch-up
    ''' Reset is owed.
    ''' </summary>
    Private pvNotificationSupressed As Boolean = False
    Private pvSupressNotification As Boolean = False

    Property SupressNotification() As Boolean
        Get
            Return pvSupressNotification
        End Get
        Set(ByVal value As Boolean)
            pvSupressNotification = value
            If (pvSupressNotification = False) AndAlso pvNotificationSupressed Then
                ' All swallowed changes collapse into one Reset. For example, fifty Adds while
                ' suppressed produce a single refresh. Turning suppression off with nothing
                ' swallowed raises no event.
                OnCollectionChanged(New Collections.Specialized.NotifyCollectionChangedEventArgs(Collections.Specialized.NotifyCollectionChangedAction.Reset))
                pvNotificationSupressed = False
            End If
        End Set
    End Property

    Protected Overrides Sub OnCollectionChanged(e As Collections.Specialized.NotifyCollectionChangedEventArgs)
        If SupressNotification Then
            pvNotificationSupressed = True
        Else
            MyBase.OnCollectionChanged(e)
        End If
    End Sub

End Class
End Namespace
