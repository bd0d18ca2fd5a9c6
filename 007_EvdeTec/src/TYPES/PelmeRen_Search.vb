' Defines bindable item types and list types for search restrictions, new-entry choices and
' results, plus event arguments that carry a result list. Each item type calls Clear from its
' constructor, so a new instance already holds empty strings and Nothing. Each item type raises
' NotifyPropertyChanged from every setter. Each element type has a plain Collection wrapper and an
' ObservableCollection wrapper. Only the observable wrapper raises CollectionChanged when items
' are added or removed, so that is the one that updates bound lists.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports EvdeTec.ENUMS
Imports System.Windows.Media

Namespace TYPES

  Public Class TBASSearchRestrictionCollType
    Inherits Collection(Of TBASSearchRestrictionType)
  End Class
  Public Class TBASSearchRestrictionCollObsType
    Inherits ObservableCollection(Of TBASSearchRestrictionType)
  End Class

  Public Class TBASSearchNewCollType
    Inherits Collection(Of TBASSearchNewType)
  End Class
  Public Class TBASSearchNewCollObsType
    Inherits ObservableCollection(Of TBASSearchNewType)
  End Class

  ''' <summary>
  ''' Stores a header, an image and a PointerTable/PointerCd pair exactly as given; nothing here
  ''' checks the pair.
  ''' </summary>
  Public Class TBASSearchRestrictionType
    Inherits GLBTypeBase

#Region "Properties private"
    Private pvHeader As String
    Private pvImageSource As ImageSource
    Private pvPointerCd As String
    Private pvPointerTable As String
#End Region

#Region "Properties accessors"
    Public Property Header As String
      Get
        Return pvHeader
      End Get
      Set(value As String)
        pvHeader = value
        NotifyPropertyChanged("Header")
      End Set
    End Property
    Public Property ImageSource As ImageSource
      Get
        Return pvImageSource
      End Get
      Set(value As ImageSource)
        pvImageSource = value
        NotifyPropertyChanged("ImageSource")
      End Set
    End Property
    Public Property PointerTable As String
      Get
        Return pvPointerTable
      End Get
      Set(value As String)
        pvPointerTable = value
        NotifyPropertyChanged("PointerTable")
      End Set
    End Property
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

    Sub New()
      Clear()
    End Sub

    Public Overrides Sub Clear()
      Header = String.Empty
      ImageSource = Nothing
      PointerTable = String.Empty
      PointerCd = String.Empty
    End Sub

  End Class

  ''' <summary>
  ''' Does not derive from GLBTypeBase, so its auto-implemented properties raise no change
  ''' notification. The constructor still calls Clear, so Data is never Nothing on a new instance.
  ''' </summary>
  Public Class TBASSearchResultEventArgs
    Inherits EventArgs
    Public Property PointerTable As String
    Public Property PointerCd As String
    Public Property PointerId As Long
    Public Property Data As TBASSearchResultCollObsType
    Public Sub New()
      Clear()
    End Sub
    ''' <summary>
    ''' Replaces Data with a new empty collection rather than emptying the old one. Anyone still
    ''' holding the previous collection keeps its items and no longer sees changes made through this
    ''' object.
    ''' </summary>
    Public Sub Clear()
      PointerTable = String.Empty
      PointerCd = String.Empty
      PointerId = 0
      Data = New TBASSearchResultCollObsType
    End Sub
  End Class

  Public Class TBASSearchResultCollType
    Inherits Collection(Of TBASSearchResultType)
  End Class
  Public Class TBASSearchResultCollObsType
    Inherits ObservableCollection(Of TBASSearchResultType)
  End Class

  Public Class TBASSearchResultType
    Inherits GLBTypeBase
#Region "Properties private"
    Private pvHeader As String
    Private pvValue As String
    Private pvStatus As TBASSeachStatusEnum
#End Region

#Region "Properties accessors"
    Public Property Header As String
      Get
        Return pvHeader
      End Get
      Set(value As String)
        pvHeader = value
        NotifyPropertyChanged("Header")
      End Set
    End Property
    Public Property Value As String
      Get
        Return pvValue
      End Get
      Set(value As String)
        pvValue = value
        NotifyPropertyChanged("Value")
      End Set
    End Property
    Public Property Status As TBASSeachStatusEnum
      Get
        Return pvStatus
      End Get
      Set(value As TBASSeachStatusEnum)
        pvStatus = value
        NotifyPropertyChanged("Status")
      End Set
    End Property
#End Region

    Sub New()
      Clear()
    End Sub

    ''' <summary>
    ''' Status defaults to cActive, so a newly created result counts as active until it is set
    ''' otherwise.
    ''' </summary>
    Public Overrides Sub Clear()
      Header = String.Empty
      Value = String.Empty
      Status = TBASSeachStatusEnum.cActive
    End Sub

  End Class


  Public Class TBASSearchNewType
    Inherits GLBTypeBase

#Region "Properties private"
    Private pvHeader As String
    Private pvImageSource As ImageSource
    ''' <summary>
    ''' The name IsSeperator is spelled as it stands, and that spelling is the name sent in
    ''' PropertyChanged, so bindings must use it exactly.
    ''' </summary>
    Private pvIsSeperator As Boolean
    Private pvPointerCd As String
    Private pvPointerTable As String
#End Region

#Region "Properties accessors"
    Public Property Header As String
      Get
        Return pvHeader
      End Get
      Set(value As String)
        pvHeader = value
        NotifyPropertyChanged("Header")
      End Set
    End Property
    Public Property ImageSource As ImageSource
      Get
        Return pvImageSource
      End Get
      Set(value As ImageSource)
        pvImageSource = value
        NotifyPropertyChanged("ImageSource")
      End Set
    End Property
    Public Property IsSeperator As Boolean
      Get
        Return pvIsSeperator
      End Get
      Set(value As Boolean)
        pvIsSeperator = value
        NotifyPropertyChanged("IsSeperator")
      End Set
    End Property
    Public Property PointerTable As String
      Get
        Return pvPointerTable
      End Get
      Set(value As String)
        pvPointerTable = value
        NotifyPropertyChanged("PointerTable")
      End Set
    End Property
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

    Sub New()
      Clear()
    End Sub

    ''' <summary>
    ''' Resets to an entry that is not a separator, with empty header and pointer texts and no
    ''' image.
    ''' </summary>
    Public Overrides Sub Clear()
      Header = String.Empty
      ImageSource = Nothing
      IsSeperator = False
      PointerTable = String.Empty
      PointerCd = String.Empty
    End Sub

  End Class


End Namespace
