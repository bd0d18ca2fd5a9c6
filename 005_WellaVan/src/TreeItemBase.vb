Option Explicit On
Option Strict On

Imports System.Windows.Media

''' <summary>
''' Bindable WPF tree node. Each property raises a change notification under its own name, and
''' Items holds the child nodes.
''' </summary>
Public Class TreeItemBase
    Inherits GLBTypeBase

#Region "Properties"

#Region "HasChildren"
    ''' <summary>
    ''' HasChildren is a plain flag. Nothing in this class derives it from Items, so an item can
    ''' report children while Items is empty, or the reverse, until a caller sets it.
    ''' </summary>
    Private pvHasChildren As Boolean
    Public Property HasChildren As Boolean
        Get
            Return pvHasChildren
        End Get
        Set(value As Boolean)
            pvHasChildren = value
            ' Like every setter here, this raises the notification on every assignment, with no
            ' comparison to the stored value, so writing the same value again still notifies bound
            ' views. The field is written first, so a handler that reads the property back sees
            ' the new value.
            NotifyPropertyChanged("HasChildren")
        End Set
    End Property
#End Region

#Region "ItemHasCheckBox"
    ''' <summary>
    ''' Separate flag from HasCheckBox. FillTreeItemBase sets only HasCheckBox.
    ''' </summary>
    Private pvItemHasCheckBox As Boolean
    Public Property ItemHasCheckBox As Boolean
        Get
            Return pvItemHasCheckBox
        End Get
        Set(value As Boolean)
            pvItemHasCheckBox = value
            NotifyPropertyChanged("ItemHasCheckBox")
        End Set
    End Property
#End Region

#Region "ItemIsChecked"
    ''' <summary>
    ''' ItemIsChecked is stored apart from ItemHasCheckBox and HasCheckBox. Setting it true on an
    ''' item that shows no checkbox is not rejected.
    ''' </summary>
    Private pvItemIsChecked As Boolean
    Public Property ItemIsChecked As Boolean
        Get
            Return pvItemIsChecked
        End Get
        Set(value As Boolean)
            pvItemIsChecked = value
            NotifyPropertyChanged("ItemIsChecked")
        End Set
    End Property
#End Region

#Region "SeperatorEnabled"
    ''' <summary>
    ''' The notification name repeats the property's spelling exactly, so a binding must use
    ''' SeperatorEnabled as written for change notifications to reach it.
    ''' </summary>
    Private pvSeperatorEnabled As Boolean = False
    Public Property SeperatorEnabled As Boolean
        Get
            Return pvSeperatorEnabled
        End Get
        Set(value As Boolean)
            pvSeperatorEnabled = value
            NotifyPropertyChanged("SeperatorEnabled")
        End Set
    End Property
#End Region

#Region "CanExpand"
    ''' <summary>
    ''' CanExpand starts False and does not depend on HasChildren or Items. Within this class only
    ''' FillTreeItemBase turns it on, so an item built any other way stays non-expandable until a
    ''' caller sets it.
    ''' </summary>
    Private pvCanExpand As Boolean = False
    Public Property CanExpand As Boolean
        Get
            Return pvCanExpand
        End Get
        Set(value As Boolean)
            pvCanExpand = value
            NotifyPropertyChanged("CanExpand")
        End Set
    End Property
#End Region

#Region "HasCheckBox"
    Private pvHasCheckBox As Boolean = False
    Public Property HasCheckBox As Boolean
        Get
            Return pvHasCheckBox
        End Get
        Set(value As Boolean)
            pvHasCheckBox = value
            NotifyPropertyChanged("HasCheckBox")
        End Set
    End Property
#End Region

#Region "CheckBoxChecked"
    Private pvCheckBoxChecked As Boolean
#End Region

#Region "SortNr"
    ''' <summary>
    ''' Defaults to 0. Nothing in this class orders Items by it or keeps it unique among siblings.
    ''' </summary>
    Private pvSortNr As Int64
    Public Property SortNr As Int64
        Get
            Return pvSortNr
        End Get
        Set(value As Int64)
            pvSortNr = value
            NotifyPropertyChanged("SortNr")
        End Set
    End Property
#End Region

#Region "ParentId"
    ''' <summary>
    ''' ParentId is 64-bit and starts at 0. It is not checked against any ItemId here, so a value
    ''' with no matching item is stored as given.
    ''' </summary>
    Private pvParentId As Int64 = 0
    Public Property ParentId As Int64
        Get
            Return pvParentId
        End Get
        Set(value As Int64)
            pvParentId = value
            NotifyPropertyChanged("ParentId")
        End Set
    End Property
#End Region

#Region "ItemId"
    ''' <summary>
    ''' ItemId is 32-bit, unlike ParentId, PointerId and SortNr. FillTreeItemBase converts it from
    ''' text with CType, which rounds a decimal string to an integer and sends a tie to the even
    ''' neighbour: "2.5" becomes 2 and "3.5" becomes 4.
    ''' </summary>
    Private pvItemId As Int32
    Public Property ItemId As Int32
        Get
            Return pvItemId
        End Get
        Set(value As Int32)
            pvItemId = value
            NotifyPropertyChanged("ItemId")
        End Set
    End Property
#End Region

#Region "IsLocked"
    ''' <summary>
    ''' Unlocking empties LockToolTip after IsLocked is notified, so a tooltip set before
    ''' unlocking is lost. Locking leaves the tooltip as it is.
    ''' </summary>
    Private pvIsLocked As Boolean = False
    Public Property IsLocked As Boolean
        Get
            Return pvIsLocked
        End Get
        Set(value As Boolean)
            pvIsLocked = value
            ' This notification fires before the tooltip is cleared, so a handler reacting to
            ' IsLocked still reads the old LockToolTip. Clearing goes through the LockToolTip
            ' property and raises its own notification afterwards.
            NotifyPropertyChanged("IsLocked")
            ' Reads back through the property, which already holds the new value.
            If Not Me.IsLocked Then
                ' The clear runs on every False assignment, not only on a change. With LockToolTip
                ' holding "A" and IsLocked already False, setting False again still empties it and
                ' notifies both IsLocked and LockToolTip.
                Me.LockToolTip = String.Empty
            End If
        End Set
    End Property
#End Region

#Region "LockToolTip"
    ''' <summary>
    ''' Like the other String fields here, it starts as String.Empty, yet the setter stores Nothing
    ''' if given it, so readers cannot rely on a non-Nothing value after the first assignment.
    ''' </summary>
    Private pvLockToolTip As String = String.Empty
    Public Property LockToolTip As String
        Get
            Return pvLockToolTip
        End Get
        Set(value As String)
            pvLockToolTip = value
            NotifyPropertyChanged("LockToolTip")
        End Set
    End Property
#End Region

#Region "LockIcon"
    ''' <summary>
    ''' Starts as Nothing, as does ItemIcon, until a caller assigns an image. Neither setter links
    ''' the icon to IsLocked.
    ''' </summary>
    Private pvLockIcon As ImageSource
    Public Property LockIcon As ImageSource
        Get
            Return pvLockIcon
        End Get
        Set(value As ImageSource)
            pvLockIcon = value
            NotifyPropertyChanged("LockIcon")
        End Set
    End Property
#End Region

#Region "ItemIcon"
    Private pvItemIcon As ImageSource
    Public Property ItemIcon As ImageSource
        Get
            Return pvItemIcon
        End Get
        Set(value As ImageSource)
            pvItemIcon = value
            NotifyPropertyChanged("ItemIcon")
        End Set
    End Property
#End Region

#Region "InfoDisplay1"
    ''' <summary>
    ''' InfoDisplay1 to InfoDisplay4 are four independent text slots that behave the same.
    ''' FillTreeItemBase overwrites all four in one call, so it cannot leave one of them as it was.
    ''' </summary>
    Private pvInfoDisplay1 As String = String.Empty
    Public Property InfoDisplay1 As String
        Get
            Return pvInfoDisplay1
        End Get
        Set(value As String)
            pvInfoDisplay1 = value
            NotifyPropertyChanged("InfoDisplay1")
        End Set
    End Property
#End Region

#Region "InfoDisplay2"
    Private pvInfoDisplay2 As String = String.Empty
    Public Property InfoDisplay2 As String
        Get
            Return pvInfoDisplay2
        End Get
        Set(value As String)
            pvInfoDisplay2 = value
            NotifyPropertyChanged("InfoDisplay2")
        End Set
    End Property
#End Region

#Region "InfoDisplay3"
    Private pvInfoDisplay3 As String = String.Empty
    Public Property InfoDisplay3 As String
        Get
            Return pvInfoDisplay3
        End Get
        Set(value As String)
            pvInfoDisplay3 = value
            NotifyPropertyChanged("InfoDisplay3")
        End Set
    End Property
#End Region

#Region "InfoDisplay4"
    Private pvInfoDisplay4 As String = String.Empty
    Public Property InfoDisplay4 As String
        Get
            Return pvInfoDisplay4
        End Get
        Set(value As String)
            pvInfoDisplay4 = value
            NotifyPropertyChanged("InfoDisplay4")
        End Set
    End Property
#End Region

#Region "IsExpanded"
    ''' <summary>
    ''' Changing IsExpanded touches neither Items nor CanExpand. Expanding an item that has no
    ''' children, or that has CanExpand False, is not blocked here.
    ''' </summary>
    Private pvIsExpanded As Boolean = False
    Public Property IsExpanded As Boolean
        Get
            Return pvIsExpanded
        End Get
        Set(value As Boolean)
            pvIsExpanded = value
            NotifyPropertyChanged("IsExpanded")
        End Set
    End Property
#End Region

#Region "IsSelected"
    ''' <summary>
    ''' Selection is stored per item. Setting it true does not clear IsSelected on any other item in
    ''' this class, so several items can hold true at once.
    ''' </summary>
    Private pvIsSelected As Boolean = False
    Public Property IsSelected As Boolean
        Get
            Return pvIsSelected
        End Get
        Set(value As Boolean)
            pvIsSelected = value
            NotifyPropertyChanged("IsSelected")
        End Set
    End Property
#End Region

#Region "IsEnabled"
    ''' <summary>
    ''' The only flag that starts true. A new item is enabled but not expanded, selected, locked
    ''' or system.
    ''' </summary>
    Private pvIsEnabled As Boolean = True
    Public Property IsEnabled As Boolean
        Get
            Return pvIsEnabled
        End Get
        Set(value As Boolean)
            pvIsEnabled = value
            NotifyPropertyChanged("IsEnabled")
        End Set
    End Property
#End Region

#Region "Items"
    ''' <summary>
    ''' Every item starts with its own empty child collection. The setter swaps in another
    ''' instance, so a reference to the old collection no longer reflects this item's children.
    ''' </summary>
    Private pvItems As TreeItemColl = New TreeItemColl
    Public Property Items As TreeItemColl
        Get
            Return pvItems
        End Get
        Set(value As TreeItemColl)
            ' The new collection is not checked for Nothing or for already being used by another
            ' item, so two items can end up sharing one child collection.
            pvItems = value
            NotifyPropertyChanged("Items")
        End Set
    End Property
#End Region

#Region "DomainUid"
    Private pvDomainUid As String = String.Empty
    Public Property DomainUid As String
        Get
            Return pvDomainUid
        End Get
        Set(value As String)
            pvDomainUid = value
            NotifyPropertyChanged("DomainUid")
        End Set
    End Property
#End Region

#Region "PointerCd"
    Private pvPointerCd As String = String.Empty
    Public Property PointerCd As String
        Get
            Return pvPointerCd
        End Get
        Set(value As String)
            pvPointerCd = value
            NotifyPropertyChanged("PointerCd")
        End Set
    End Property
#End Region

#Region "PointerId"
    Private pvPointerId As Int64
    Public Property PointerId As Int64
        Get
            Return pvPointerId
        End Get
        Set(value As Int64)
            pvPointerId = value
            NotifyPropertyChanged("PointerId")
        End Set
    End Property
#End Region

#Region "Parameters"
    ''' <summary>
    ''' Parameters is kept as one string. Nothing in this class parses or validates it.
    ''' </summary>
    Private pvParameters As String = String.Empty
    Public Property Parameters As String
        Get
            Return pvParameters
        End Get
        Set(value As String)
            pvParameters = value
            NotifyPropertyChanged("Parameters")
        End Set
    End Property
#End Region

#Region "CanSave"
    ''' <summary>
    ''' CanSave, CanCut and CanEdit start False and are only stored and notified. No member here
    ''' consults them before changing the item.
    ''' </summary>
    Private pvCanSave As Boolean
    Public Property CanSave As Boolean
        Get
            Return pvCanSave
        End Get
        Set(value As Boolean)
            pvCanSave = value
            NotifyPropertyChanged("CanSave")
        End Set
    End Property
#End Region

#Region "CanCut"
    Private pvCanCut As Boolean
    Public Property CanCut As Boolean
        Get
            Return pvCanCut
        End Get
        Set(value As Boolean)
            pvCanCut = value
            NotifyPropertyChanged("CanCut")
        End Set
    End Property
#End Region

#Region "CanEdit"
    Private pvCanEdit As Boolean
    Public Property CanEdit As Boolean
        Get
            Return pvCanEdit
        End Get
        Set(value As Boolean)
            pvCanEdit = value
            NotifyPropertyChanged("CanEdit")
        End Set
    End Property
#End Region


#Region "IsSystem"
    ''' <summary>
    ''' IsSystem starts False and blocks no setter. A system item can still be edited, locked or
    ''' moved through these properties.
    ''' </summary>
    Private pvIsSystem As Boolean = False
    Public Property IsSystem As Boolean
        Get
            Return pvIsSystem
        End Get
        Set(value As Boolean)
            pvIsSystem = value
            NotifyPropertyChanged("IsSystem")
        End Set
    End Property
#End Region


#End Region

#Region "Constructor"

#End Region

#Region "Functions/Subs"

    ''' <summary>
    ''' Copies the given values onto pTreeItem, not onto Me, so pTreeItem must not be Nothing.
    ''' HasChildren, ItemHasCheckBox, ItemIsChecked, SeperatorEnabled and SortNr are left
    ''' untouched.
    ''' </summary>
    Public Sub FillTreeItemBase(pCanCut As Boolean,
                                 pCanEdit As Boolean,
                                 pCanSave As Boolean,
                                 pDomainUid As String,
                                 pHasCheckBox As Boolean,
                                 pInfoDisplay1 As String,
                                 pInfoDisplay2 As String,
                                 pInfoDisplay3 As String,
                                 pInfoDisplay4 As String,
                                 pIsEnabled As Boolean,
                                 pIsExpanded As Boolean,
                                 pIsLocked As Boolean,
                                 pIsNew As Boolean,
                                 pIsSelected As Boolean,
                                 pIsSystem As Boolean,
                                 pItemIcon As ImageSource,
                                 pItemId As String,
                                 pItems As TreeItemColl,
                                 pLockIcon As ImageSource,
                                 pLockToolTip As String,
                                 pParameters As String,
                                 pParentId As Int64,
                                 pPointerCd As String,
                                 pPointerId As Int64,
                                 ByRef pTreeItem As TreeItemBase)

        ' The sub is an instance member yet reads no state of Me. pTreeItem is ByRef but never
        ' reassigned, so the caller's variable still refers to the same object afterwards. Each
        ' value is written through the target's setters, so every assignment raises its own change
        ' notification in the order listed, and a bound view can see the item half filled between
        ' them.
        pTreeItem.CanCut = pCanCut
        pTreeItem.CanEdit = pCanEdit
        pTreeItem.CanSave = pCanSave
        pTreeItem.DomainUid = pDomainUid
        pTreeItem.HasCheckBox = pHasCheckBox
        pTreeItem.InfoDisplay1 = pInfoDisplay1
        pTreeItem.InfoDisplay2 = pInfoDisplay2
        pTreeItem.InfoDisplay3 = pInfoDisplay3
        pTreeItem.InfoDisplay4 = pInfoDisplay4
        ' IsEnabled defaults to True and IsExpanded to False, but both are taken from the caller
        ' here. An item's construction defaults therefore do not survive a fill.
        pTreeItem.IsEnabled = pIsEnabled
        pTreeItem.IsExpanded = pIsExpanded
        ' IsLocked is set before LockToolTip so the passed tooltip survives. The unlock branch
        ' of the IsLocked setter empties the tooltip, and the later LockToolTip assignment
        ' overwrites that.
        pTreeItem.IsLocked = pIsLocked
        ' IsNew is not declared in this class, so its setter and any notification it raises come
        ' from GLBTypeBase.
        pTreeItem.IsNew = pIsNew
        pTreeItem.IsSelected = pIsSelected
        pTreeItem.IsSystem = pIsSystem
        pTreeItem.ItemIcon = pItemIcon
        ' pItemId arrives as text. Text that is not a number within the Int32 range throws,
        ' leaving the fields above already set.
        pTreeItem.ItemId = CType(pItemId, Int32)
        ' The caller's collection is stored as is, not copied, so later changes to it show in
        ' this item. Nothing is stored as well.
        pTreeItem.Items = pItems
        ' LockIcon is stored whether or not pIsLocked is True, so an unlocked item can carry a
        ' lock icon if the caller passes one.
        pTreeItem.LockIcon = pLockIcon
        pTreeItem.LockToolTip = pLockToolTip
        pTreeItem.Parameters = pParameters
        ' ParentId and PointerId are copied as given, with no check that they refer to existing
        ' items or that ParentId differs from the new ItemId.
        pTreeItem.ParentId = pParentId
        pTreeItem.PointerCd = pPointerCd
        pTreeItem.PointerId = pPointerId
        ' Every filled item is marked expandable, whatever pItems holds.
        pTreeItem.CanExpand = True
    End Sub

    ''' <summary>
    ''' Does nothing, so calling Clear leaves every tree property as it was.
    ''' </summary>
    Public Overrides Sub Clear()
    End Sub
#End Region

End Class
''' <summary>
''' Observable so a bound tree control sees children added or removed.
''' </summary>
Public Class TreeItemColl
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TreeItemBase)

End Class
