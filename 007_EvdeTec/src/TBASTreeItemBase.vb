' Models one node of a hierarchy for data binding: each node carries display texts, icons, lock
' and permission flags, reference strings and a collection of child nodes, so a tree is built by
' nesting nodes through Items. Every property setter stores its value and then raises
' PropertyChanged with its own name. IsLocked also clears the lock tooltip on unlock. TreeItemColl
' is a plain collection of the same node type.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows.Media

''' <summary>
''' Deze class vesrtegenwoordigt een node in de hierarchy
''' </summary>
''' <remarks></remarks>
Public Class TreeItemBase
    Implements INotifyPropertyChanged

    Private pvIsExpanded As Boolean = False
    ''' <summary>
    ''' Each node gets its own empty child list. Collection(Of T) raises no change events, so adding
    ''' or removing children does not notify bindings; only replacing the whole list through Items
    ''' does.
    ''' </summary>
    Private pvItems As New Collection(Of TreeItemBase)
    ''' <summary>
    ''' ItemIcon and LockIcon have no initializer and stay Nothing until assigned.
    ''' </summary>
    Private pvItemIcon As ImageSource
    Private pvInfoDisplay1 As String = String.Empty
    Private pvInfoDisplay2 As String = String.Empty
    Private pvInfoDisplay3 As String = String.Empty
    Private pvInfoDisplay4 As String = String.Empty
    Private pvIsSelected As Boolean = False
    ''' <summary>
    ''' Nodes start enabled, unselected and collapsed.
    ''' </summary>
    Private pvIsEnabled As Boolean = True
    ''' <summary>
    ''' CanSave, CanCut and CanEdit have no initializer, so all three start False.
    ''' </summary>
    Private pvCanSave As Boolean
    Private pvCanCut As Boolean
    Private pvCanEdit As Boolean
    Private pvDomain As String = String.Empty    'the domain of this item
    Private pvPointerCd As String = String.Empty 'the reference of an identifier
    Private pvPointerId As String = String.Empty 'the reference of an identifier
    Private pvParameters As String = String.Empty   'extra parameters
    ''' <summary>
    ''' Emptied by the IsLocked setter whenever a node is set to unlocked.
    ''' </summary>
    Private pvLockToolTip As String = String.Empty
    Private pvLockIcon As ImageSource
    Private pvIsLocked As Boolean = False


    ''' <summary>
    ''' Setting False, even when already False, also empties LockToolTip, which raises a second
    ''' notification after the one for IsLocked. Handlers of the IsLocked notification therefore
    ''' still see the old tooltip. Setting True keeps the tooltip, so assign LockToolTip after
    ''' locking.
    ''' </summary>
    Public Property IsLocked() As Boolean
        Get
            Return pvIsLocked
        End Get
        Set(ByVal value As Boolean)
            pvIsLocked = value
            NotifyPropertyChanged("IsLocked")
            If IsLocked = False Then
                LockToolTip = String.Empty
            End If
        End Set
    End Property
    ''' <summary>
    ''' No setter compares old and new values, so assigning the same value still raises
    ''' PropertyChanged.
    ''' </summary>
    Public Property LockToolTip() As String
        Get
            Return pvLockToolTip
        End Get
        Set(ByVal value As String)
            pvLockToolTip = value
            NotifyPropertyChanged("LockToolTip")
        End Set
    End Property

    Public Property LockIcon() As ImageSource
        Get
            Return pvLockIcon
        End Get
        Set(ByVal value As ImageSource)
            pvLockIcon = value
            NotifyPropertyChanged("LockIcon")
        End Set
    End Property

    Public Property ItemIcon() As ImageSource
        Get
            Return pvItemIcon
        End Get
        Set(ByVal value As ImageSource)
            pvItemIcon = value
            NotifyPropertyChanged("ItemIcon")
        End Set
    End Property

    ''' <summary>
    ''' InfoDisplay1 to InfoDisplay4 are four free-text slots that start empty rather than Nothing.
    ''' </summary>
    Public Property InfoDisplay1() As String
        Get
            Return pvInfoDisplay1
        End Get
        Set(ByVal value As String)
            pvInfoDisplay1 = value
            NotifyPropertyChanged("InfoDisplay1")
        End Set
    End Property

    Public Property InfoDisplay2() As String
        Get
            Return pvInfoDisplay2
        End Get
        Set(ByVal value As String)
            pvInfoDisplay2 = value
            NotifyPropertyChanged("InfoDisplay2")
        End Set
    End Property

    Public Property InfoDisplay3() As String
        Get
            Return pvInfoDisplay3
        End Get
        Set(ByVal value As String)
            pvInfoDisplay3 = value
            NotifyPropertyChanged("InfoDisplay3")
        End Set
    End Property

    Public Property InfoDisplay4() As String
        Get
            Return pvInfoDisplay4
        End Get
        Set(ByVal value As String)
            pvInfoDisplay4 = value
            NotifyPropertyChanged("InfoDisplay4")
        End Set
    End Property

    Public Property IsExpanded() As Boolean
        Get
            Return pvIsExpanded
        End Get
        Set(ByVal value As Boolean)
            pvIsExpanded = value
            NotifyPropertyChanged("IsExpanded")
        End Set
    End Property

    Public Property IsSelected() As Boolean
        Get
            Return pvIsSelected
        End Get
        Set(ByVal value As Boolean)
            pvIsSelected = value
            NotifyPropertyChanged("IsSelected")
        End Set
    End Property
    Public Property IsEnabled() As Boolean
        Get
            Return pvIsEnabled
        End Get
        Set(ByVal value As Boolean)
            pvIsEnabled = value
            NotifyPropertyChanged("IsEnabled")
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts Nothing, after which the getter returns Nothing, so code walking the
    ''' children must allow for it.
    ''' </summary>
    Public Property Items() As Collection(Of TreeItemBase)
        Get
            Return pvItems
        End Get
        Set(ByVal value As Collection(Of TreeItemBase))
            pvItems = value
            NotifyPropertyChanged("Items")
        End Set
    End Property
    Public Property Domain() As String
        Get
            Return pvDomain
        End Get
        Set(ByVal value As String)
            pvDomain = value
            NotifyPropertyChanged("Domain")
        End Set
    End Property
    Public Property PointerCd() As String
        Get
            Return pvPointerCd
        End Get
        Set(ByVal value As String)
            pvPointerCd = value
            NotifyPropertyChanged("PointerCd")
        End Set
    End Property
    Public Property PointerId() As String
        Get
            Return pvPointerId
        End Get
        Set(ByVal value As String)
            pvPointerId = value
            NotifyPropertyChanged("PointerId")
        End Set
    End Property
    Public Property Parameters() As String
        Get
            Return pvParameters
        End Get
        Set(ByVal value As String)
            pvParameters = value
            NotifyPropertyChanged("Parameters")
        End Set
    End Property

    Public Property CanSave() As Boolean
        Get
            Return pvCanSave
        End Get
        Set(ByVal value As Boolean)
            pvCanSave = value
            NotifyPropertyChanged("CanSave")
        End Set
    End Property

    Public Property CanCut() As Boolean
        Get
            Return pvCanCut
        End Get
        Set(ByVal value As Boolean)
            pvCanCut = value
            NotifyPropertyChanged("CanCut")
        End Set
    End Property

    Public Property CanEdit() As Boolean
        Get
            Return pvCanEdit
        End Get
        Set(ByVal value As Boolean)
            pvCanEdit = value
            NotifyPropertyChanged("CanEdit")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Protected so subclasses can report their own properties. RaiseEvent does nothing when no
    ''' handler is attached, so setters can run before any binding exists.
    ''' </summary>
    Protected Sub NotifyPropertyChanged(ByVal name As String)
        ' The name is a string literal that must match the property name exactly, because
        ' listeners match on it; renaming a property without changing its literal silently stops
        ' its updates.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub

End Class

''' <summary>
''' Because it derives from Collection(Of TreeItemBase), an instance can be assigned directly to
''' Items; like Items, it raises no change events.
''' </summary>
Public Class TreeItemColl
    Inherits Collection(Of TreeItemBase)


End Class
