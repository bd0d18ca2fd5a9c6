' Holds the view-model types for a tree of nodes; several classes here only inherit their base
' types and add nothing. TBASTreet00Ext is one node. Each of its property setters stores the value
' and then raises a change notification through the inherited NotifyPropertyChanged, so bound
' views refresh. Nodes nest through Children, a TBASTreet00CollObsExt. Removal starts in the
' collection's RemoveChild, which hands off to each node's recursive RemoveChild, and a shared
' ByRef flag stops every loop once a match is removed.
Imports System.ComponentModel
Imports EvdeTec.BASE
Imports EvdeTec.EXT

Namespace EXT
Public Class TBASTreehCollExt
  Inherits TBASTreehCollBase
End Class
Public Class TBASTreehCollObsExt
  Inherits TBASTreehCollObsBase
End Class
Public Class TBASTreehExt
  Inherits TBASTreehBase
End Class

Public Class TBASTreet00CollExt
  Inherits TBASTreet00CollBase
End Class

Public Class TBASTreet00CollObsExt
  Inherits TBASTreet00CollObsBase

   ''' <summary>
   ''' Removes pTBASTreet00 from anywhere below the items of this collection. The items themselves
   ''' are not compared, only their descendants. Example: the collection holds A, A has child B, and
   ''' B has child C; removing C calls A.RemoveChild, which finds C under B, sets lIsRemoved and
   ''' ends this loop.
   ''' </summary>
   Public Function RemoveChild(pTBASTreet00 As TBASTreet00Ext, pException As WellaVan.GLBExceptionBase) As WellaVan.GLBReturnCode
      Dim lReturnCode As New WellaVan.GLBReturnCode
      ' Passed ByRef into every node-level call, so a removal at any depth becomes visible here.
      Dim lIsRemoved As Boolean
      For Each lTBASTreet00 In Items
         ' This parses as (Count > 0) = True, so items without children are skipped and never
         ' searched.
         If lTBASTreet00.Children.Count > 0 = True Then
            If lTBASTreet00.Children.Contains(pTBASTreet00) Then
               ' A direct child is removed here without setting lIsRemoved, so the loop carries on
               ' with the remaining items.
               lTBASTreet00.Children.Remove(pTBASTreet00)
            Else
               ' Each call replaces lReturnCode, so only the result of the last recursive search
               ' is kept.
               lReturnCode = lTBASTreet00.RemoveChild(pTBASTreet00, lIsRemoved, pException)
            End If
         End If
         If lIsRemoved = True Then Exit For
      Next
      ' If no recursive call ran, the caller gets the freshly constructed return code.
      Return lReturnCode
   End Function

End Class

<Serializable>
Public Class TBASTreet00Ext
  Inherits TBASTREET00Base

  Private pvGroupByTemplate As System.Windows.DataTemplate
  Public Property Address As String
    Get
      Return pvAddress
    End Get
    Set(value As String)
      pvAddress = value
      NotifyPropertyChanged("Address")
    End Set
  End Property
  Private pvAddress As String
  Public Property ClassName As String
    Get
      Return pvClassName
    End Get
    Set(value As String)
      pvClassName = value
      NotifyPropertyChanged("ClassName")
    End Set
  End Property
  Private pvClassName As String

  Public Overrides Property Description As String
    Get
      Return pvDescription
    End Get
    Set(value As String)
      pvDescription = value
      NotifyPropertyChanged("Description")
    End Set
  End Property
  Private pvDescription As String

  Public Property FlagSet1 As Long
    Get
      Return pvFlagSet1
    End Get
    Set(value As Long)
      pvFlagSet1 = value
      NotifyPropertyChanged("FlagSet1")
    End Set
  End Property
  Private pvFlagSet1 As Long

  Public Property DomainUid As System.Guid
    Get
      Return pvDomainUid
    End Get
    Set(value As System.Guid)
      pvDomainUid = value
      NotifyPropertyChanged("DomainUid")
    End Set
  End Property
  Private pvDomainUid As System.Guid


  Public Property DomainShortCode As String
    Get
      Return pvDomainShortCode
    End Get
    Set(value As String)
      pvDomainShortCode = value
      NotifyPropertyChanged("DomainShortCode")
    End Set
  End Property
  Private pvDomainShortCode As String

  Public Property Id As Long
    Get
      Return pvId
    End Get
    Set(value As Long)
      pvId = value
      NotifyPropertyChanged("Id")
    End Set
  End Property
  Private pvId As Long
  Public Property Location As String
    Get
      Return pvLocation
    End Get
    Set(value As String)
      pvLocation = value
      NotifyPropertyChanged("Location")
    End Set
  End Property
  Private pvLocation As String
  Public Property Parameter As String
    Get
      Return pvParameter
    End Get
    Set(value As String)
      pvParameter = value
      NotifyPropertyChanged("Parameter")
    End Set
  End Property
  Private pvParameter As String
  Public Property Password As String
    Get
      Return pvPassword
    End Get
    Set(value As String)
      pvPassword = value
      NotifyPropertyChanged("Password")
    End Set
  End Property
  Private pvPassword As String
  Public Property Path As String
    Get
      Return pvPath
    End Get
    Set(value As String)
      pvPath = value
      NotifyPropertyChanged("Path")
    End Set
  End Property
  Private pvPath As String
  Public Property Status As Short
    Get
      Return pvStatus
    End Get
    Set(value As Short)
      pvStatus = value
      NotifyPropertyChanged("Status")
    End Set
  End Property
  Private pvStatus As Short
  Public Property Target As String
    Get
      Return pvTarget
    End Get
    Set(value As String)
      pvTarget = value
      NotifyPropertyChanged("Target")
    End Set
  End Property
  Private pvTarget As String
  Public Property ToolTip As String
    Get
      Return pvToolTip
    End Get
    Set(value As String)
      pvToolTip = value
      NotifyPropertyChanged("ToolTip")
    End Set
  End Property
  Private pvToolTip As String
  Public Property Type As Short
    Get
      Return pvType
    End Get
    Set(value As Short)
      pvType = value
      NotifyPropertyChanged("Type")
    End Set
  End Property
  Private pvType As Short

  Public Property IsInvoicing As Boolean
    Get
      Return pvIsInvoicing
    End Get
    Set(value As Boolean)
      pvIsInvoicing = value
      NotifyPropertyChanged("IsInvoicing")
    End Set
  End Property
  Private pvIsInvoicing As Boolean = False

  Public Property IsFiltered As Boolean
    Get
      Return pvIsFiltered
    End Get
    Set(value As Boolean)
      pvIsFiltered = value
      NotifyPropertyChanged("IsFiltered")
    End Set
  End Property
  Private pvIsFiltered As Boolean
  Public Property LockToolTip As String
    Get
      Return pvLockToolTip
    End Get
    Set(value As String)
      pvLockToolTip = value
      NotifyPropertyChanged("LockToolTip")
    End Set
  End Property
  Private pvLockToolTip As String
  Public ReadOnly Property IsSystem As Boolean
    Get
      ' fldSystemIndicator is inherited. Only the text values listed below are mapped; any other
      ' value falls out of the Select, and the getter returns False, the default for Boolean.
      Select Case fldSystemIndicator
        Case "", String.Empty
          Return False
        Case "0"
          Return False
        Case "1"
          Return True
        Case "True", "true", "TRUE"
          Return True
      End Select
    End Get
  End Property

  Public Property ItemIcon As System.Windows.Media.ImageSource
    Get
      Return pvItemIcon
    End Get
    Set(value As System.Windows.Media.ImageSource)
      pvItemIcon = value
      NotifyPropertyChanged("ItemIcon")
    End Set
  End Property
  Private pvItemIcon As System.Windows.Media.ImageSource

  Public Property ItemIconLarge As System.Windows.Media.ImageSource
    Get
      Return pvItemIconLarge
    End Get
    Set(value As System.Windows.Media.ImageSource)
      pvItemIconLarge = value
      NotifyPropertyChanged("ItemIconLarge")
    End Set
  End Property
  Private pvItemIconLarge As System.Windows.Media.ImageSource
  Public Property HasChildren As Boolean
    Get
      Return pvHasChildren
    End Get
    Set(value As Boolean)
      ' Setting HasChildren also sets CanExpand to the same value, so CanExpand raises its
      ' notification before HasChildren raises its own.
      pvHasChildren = value
      If value = True Then
        CanExpand = True
      Else
        CanExpand = False
      End If
      NotifyPropertyChanged("HasChildren")
    End Set
  End Property
  Private pvHasChildren As Boolean
  Public Property CanExpand As Boolean
    Get
      Return pvCanExpand
    End Get
    Set(value As Boolean)
      pvCanExpand = value
      NotifyPropertyChanged("CanExpand")
    End Set
  End Property
  Private pvCanExpand As Boolean = False
  Public Property IsLocked As Boolean
    Get
      Return pvIsLocked
    End Get
    Set(value As Boolean)
      pvIsLocked = value
      NotifyPropertyChanged("IsLocked")
    End Set
  End Property
  Private pvIsLocked As Boolean = False

  Public Property IsSelected As Boolean
    Get
      Return pvIsSelected
    End Get
    Set(value As Boolean)
      pvIsSelected = value
      NotifyPropertyChanged("IsSelected")
    End Set
  End Property
  Private pvIsSelected As Boolean = False

  Public Property IsExpanded As Boolean
    Get
      Return pvIsExpanded
    End Get
    Set(value As Boolean)
      pvIsExpanded = value
      NotifyPropertyChanged("IsExpanded")
    End Set
  End Property
  Private pvIsExpanded As Boolean = False

  Public Property Children As TBASTreet00CollObsExt
    Get
      Return pvChildren
    End Get
    Set(value As TBASTreet00CollObsExt)
      pvChildren = value
      NotifyPropertyChanged("Children")
    End Set
  End Property
  Private pvChildren As TBASTreet00CollObsExt
  Public Property Tag As String
    Get
      Return pvTag
    End Get
    Set(value As String)
      pvTag = value
      NotifyPropertyChanged("Tag")
    End Set
  End Property
  Private pvTag As String

  ''' <summary>
  ''' The base class is reset first, and then the tree and display state is reset. Children gets a
  ''' new empty collection rather than Nothing, because RemoveChild calls Children.Contains without
  ''' checking for Nothing.
  ''' </summary>
  Public Overrides Sub Clear()
    MyBase.Clear()
    Id = 0
    LockToolTip = String.Empty
    CanExpand = False
    Children = New TBASTreet00CollObsExt
    ' CanExpand was already cleared above, and this assignment clears it a second time through the
    ' HasChildren setter.
    HasChildren = False
    IsExpanded = False
    IsLocked = False
    IsSelected = False
    ItemIcon = Nothing
    ItemIconLarge = Nothing
    Tag = String.Empty
    DomainShortCode = String.Empty
  End Sub
  ''' <summary>
  ''' Searches depth-first below this node. Once the node is found, it is removed from its parent's
  ''' Children and pIsRemoved is set to True. If it is not found anywhere, pIsRemoved keeps whatever
  ''' value the caller passed in.
  ''' </summary>
  Public Function RemoveChild(pTBASTreet00 As TBASTreet00Ext, ByRef pIsRemoved As Boolean, pException As WellaVan.GLBExceptionBase) As WellaVan.GLBReturnCode
    Dim lReturnCode As New WellaVan.GLBReturnCode

    ' Direct children are checked before any descent, so a match one level down is removed without
    ' any recursion.
    If Children.Contains(pTBASTreet00) Then
      Children.Remove(pTBASTreet00)
      pIsRemoved = True
    Else
      ' The removal happens in a deeper collection than the one being enumerated, so this loop's
      ' own Children collection is not modified while it is being walked.
      For Each lTBASTreet00 In Children
        lReturnCode = lTBASTreet00.RemoveChild(pTBASTreet00, pIsRemoved, pException)
        ' Stops at the first subtree that removed a match, so later siblings are not searched.
        If pIsRemoved = True Then Exit For
      Next
    End If
    Return lReturnCode
  End Function

End Class

End Namespace
