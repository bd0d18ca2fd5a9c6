' Shows a window that exposes a shared log collection to its XAML bindings. The constructor stores
' the collection and the owner before the markup loads, and then makes the window its own
' DataContext. Each property setter raises PropertyChanged with the property's name, so bound
' controls refresh whenever TLog or TLogCollObs is reassigned.
Imports System.ServiceModel.Channels
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports Telerik.Windows
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.Docking
Imports Telerik.Windows.Controls.GridView


''' <summary>
''' A Telerik RadWindow that binds to its own properties, so it implements INotifyPropertyChanged
''' itself.
''' </summary>
Public Class WINLog
    Inherits RadWindow
    Implements System.ComponentModel.INotifyPropertyChanged 'Implementing the Property Changed interface


#Region " ---------- Properties ---------- "

#Region " ... Objects ... "
    Private pvTLog As TLogType
    Private pvTLogCollObs As TLogCollObsType

    ''' <summary>
    ''' This property is never assigned inside this class, so it changes only if other code sets it.
    ''' </summary>
    Property TLog As TLogType
        Set(value As TLogType)
            pvTLog = value
            NotifyPropertyChanged("TLog")
        End Set
        Get
            Return pvTLog
        End Get
    End Property
    '
    'Log Data
    Property TLogCollObs As TLogCollObsType
        Set(value As TLogCollObsType)
            pvTLogCollObs = value
            NotifyPropertyChanged("TLogCollObs")
        End Set
        Get
            Return pvTLogCollObs
        End Get
    End Property
#End Region
#End Region
#Region " ---------- Events ---------- "

    'Create the Event for Binding to the Properties
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

#End Region


#Region " ---------- Constructor ---------- "
    Sub New(ByRef pTLogCollObs As TLogCollObsType, ByRef pOwner As ContentControl)
        ' Runs before InitializeComponent, so DataContext and TLogCollObs are already in place
        ' when the XAML bindings are first resolved.
        Constructor(pTLogCollObs, pOwner)
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub Constructor(ByRef pTLogCollObs As TLogCollObsType, ByRef pOwner As ContentControl)
        TLogCollObs = pTLogCollObs
        ' Assigning Owner ties this window to the caller's window.
        Me.Owner = pOwner
        Me.DataContext = Me
    End Sub
#End Region

#Region " ---------- Methods ---------- "

    ''' <summary>
    ''' Method alerting the UI that a property has changed so it can take action
    ''' </summary>
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        ' The name passed in must match the property's name exactly, or bindings to that property
        ' will not refresh.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

#End Region


End Class
