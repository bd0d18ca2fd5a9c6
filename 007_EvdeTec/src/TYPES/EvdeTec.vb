' Defines three bindable data holders that follow one pattern. Each property stores its value in a
' private field and then raises NotifyPropertyChanged with its own name. Each class overrides
' Clear to reset every property to a fixed default through those setters, so a reset also notifies
' listeners. TDynamicGridItem describes one column and cell of a grid built at run time.
' TBASFileCopyType carries one part of a file transfer and converts to and from two struct shapes,
' calling Clear before it copies values in. TRadTileItemNumber holds the texts, tooltips and image
' for a tile.
Imports System.Windows
Imports System.Windows.Markup
Imports System.Windows.Media
Imports WellaVan

Namespace TYPES

#Region ".: Generic Types :"

#Region "Creating a Table Dynamically"

  ''' <summary>
  ''' Describes one grid column together with its cell value and the object the cell is bound to.
  ''' The class stores these values only and checks none of them.
  ''' </summary>
  Public Class TDynamicGridItem
    Inherits GLBTypeBase

#Region "Properties private"
    Private pvColumnHeader As String
    Private pvColumnWidth As Double
    Private pvDataContext As Object
    Private pvFieldName As String
    Private pvIsReadOnly As Boolean
    ''' <summary>
    ''' Free-form extra arguments for the column. Clear resets this to Nothing rather than to an
    ''' empty array, so code that reads it must allow for Nothing.
    ''' </summary>
    Private pvParams As String()
    Private pvTemplateType As String
    Private pvTranslationType As String
    Private pvValue As String

#End Region

#Region "Properties accessors"
    Public Property ColumnHeader As String
      Get
        Return pvColumnHeader
      End Get
      Set(value As String)
        pvColumnHeader = value
        NotifyPropertyChanged("ColumnHeader")
      End Set
    End Property
    Public Property ColumnWidth As Double
      Get
        Return pvColumnWidth
      End Get
      Set(value As Double)
        pvColumnWidth = value
        NotifyPropertyChanged("ColumnWidth")
      End Set
    End Property
    Public Property FieldName As String
      Get
        Return pvFieldName
      End Get
      Set(value As String)
        pvFieldName = value
        NotifyPropertyChanged("FieldName")
      End Set
    End Property
    Public Property IsReadOnly As Boolean
      Get
        Return pvIsReadOnly
      End Get
      Set(value As Boolean)
        pvIsReadOnly = value
        NotifyPropertyChanged("IsReadOnly")
      End Set
    End Property
    Public Property TranslationType As String
      Get
        Return pvTranslationType
      End Get
      Set(value As String)
        pvTranslationType = value
        NotifyPropertyChanged("TranslationType")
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
    Public Property Params As String()
      Get
        Return pvParams
      End Get
      Set(value As String())
        pvParams = value
        NotifyPropertyChanged("Params")
      End Set
    End Property

    Public Property TemplateType As String
      Get
        Return pvTemplateType
      End Get
      Set(value As String)
        pvTemplateType = value
        NotifyPropertyChanged("TemplateType")
      End Set
    End Property

    Public Property DataContext As Object
      Get
        Return pvDataContext
      End Get
      Set(value As Object)
        pvDataContext = value
        NotifyPropertyChanged("DataContext")
      End Set
    End Property

#End Region

    ''' <summary>
    ''' Resets through the public setters, so each assignment raises its own PropertyChanged. The
    ''' defaults are a column 150 wide, an editable cell and TemplateType "0", which is the text
    ''' that CStr makes from the integer 0.
    ''' </summary>
    Public Overrides Sub Clear()
      ColumnHeader = String.Empty
      ColumnWidth = 150
      DataContext = Nothing
      FieldName = String.Empty
      IsReadOnly = False
      Params = Nothing
      TemplateType = CStr(0)
      TranslationType = String.Empty
      Value = String.Empty
    End Sub

  End Class

#End Region

#End Region

#Region ".: Specific Types :"

#Region "File Copy"

  ''' <summary>
  ''' Holds one part of a file transfer together with totals for the whole file. The class only
  ''' stores and copies these values and never checks them against each other.
  ''' </summary>
  Public Class TBASFileCopyType
    Inherits GLBTypeBase

#Region "Properties private"
    Private pvFilePath As String
    Private pvPartIdx As Long
    Private pvTotalParts As Long
    Private pvTotalSize As Long
    Private pvPartSize As Long
    Private pvPartData As Byte()

#End Region

#Region "Properties accessors"
    Public Property FilePath As String
      Get
        Return pvFilePath
      End Get
      Set(value As String)
        pvFilePath = value
        NotifyPropertyChanged("FilePath")
      End Set
    End Property
    Public Property PartIdx As Long
      Get
        Return pvPartIdx
      End Get
      Set(value As Long)
        pvPartIdx = value
        NotifyPropertyChanged("PartIdx")
      End Set
    End Property
    Public Property TotalParts As Long
      Get
        Return pvTotalParts
      End Get
      Set(value As Long)
        pvTotalParts = value
        NotifyPropertyChanged("TotalParts")
      End Set
    End Property
    Public Property TotalSize As Long
      Get
        Return pvTotalSize
      End Get
      Set(value As Long)
        pvTotalSize = value
        NotifyPropertyChanged("TotalSize")
      End Set
    End Property
    Public Property PartSize As Long
      Get
        Return pvPartSize
      End Get
      Set(value As Long)
        pvPartSize = value
        NotifyPropertyChanged("PartSize")
      End Set
    End Property
    Public Property PartData As Byte()
      Get
        Return pvPartData
      End Get
      Set(value As Byte())
        pvPartData = value
        NotifyPropertyChanged("PartData")
      End Set
    End Property
#End Region

    ''' <summary>
    ''' Sets the numbers to 0 and PartData to an empty array rather than to Nothing. Code that reads
    ''' PartData.Length after Clear therefore gets 0.
    ''' </summary>
    Public Overrides Sub Clear()
      FilePath = String.Empty
      PartIdx = 0
      TotalParts = 0
      TotalSize = 0
      PartSize = 0
      PartData = New Byte() {}
    End Sub

    ''' <summary>
    ''' Copies each property into a new STRUCT.TYPES.TFileCopyStruct. PartData is assigned as an
    ''' array reference, so the struct and this object share one byte array, and a change to its
    ''' contents shows in both.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TYPES.TFileCopyStruct
      Dim l_TFileCopyStruct = New STRUCT.TYPES.TFileCopyStruct
      With l_TFileCopyStruct
        .FilePath = FilePath
        .PartData = PartData
        .PartIdx = PartIdx
        .PartSize = PartSize
        .TotalParts = TotalParts
        .TotalSize = TotalSize
      End With
      Return l_TFileCopyStruct
    End Function

    ''' <summary>
    ''' Clear runs first and every property is then overwritten. As a result each property raises
    ''' PropertyChanged twice: once with its default and once with the copied value.
    ''' </summary>
    Public Sub FillType(pTFileCopyStruct As STRUCT.TYPES.TFileCopyStruct)
      Clear()
      With pTFileCopyStruct
        FilePath = .FilePath
        PartData = .PartData
        PartIdx = .PartIdx
        PartSize = .PartSize
        TotalParts = .TotalParts
        TotalSize = .TotalSize
      End With
    End Sub
    ''' <summary>
    ''' Does the same copy as FillStruct, into a Global.TFileCopyStruct. Because the variable is
    ''' typed Object, each member access inside With is late-bound. Names are resolved at run time,
    ''' and a missing or misspelled member raises MissingMemberException only when that line runs.
    ''' </summary>
    Public Function FillStructThrift() As Object
      Dim l_TFileCopyStruct As Object = New Global.TFileCopyStruct
      With l_TFileCopyStruct
        .FilePath = FilePath
        .PartData = PartData
        .PartIdx = PartIdx
        .PartSize = PartSize
        .TotalParts = TotalParts
        .TotalSize = TotalSize
      End With
      Return l_TFileCopyStruct
    End Function

    ''' <summary>
    ''' Reads the six members by late binding from any object that has them. Values are converted to
    ''' the property types at run time, so a member of an unsuitable type throws after Clear has
    ''' already reset this object.
    ''' </summary>
    Public Sub FillTypeThrift(pTFileCopyStruct As Object)
      Clear()
      With pTFileCopyStruct
        FilePath = .FilePath
        PartData = .PartData
        PartIdx = .PartIdx
        PartSize = .PartSize
        TotalParts = .TotalParts
        TotalSize = .TotalSize
      End With
    End Sub

  End Class

#End Region

#End Region

#Region ".: Telerik"

  ''' <summary>
  ''' Holds the title, description and indicator texts, their tooltips, and an image for one tile.
  ''' Description overrides the base property, so base-class code that reads Description gets this
  ''' value.
  ''' </summary>
  Public Class TRadTileItemNumber
    Inherits GLBTypeBase

#Region "Properties private"
    Private pvDescription As String
    Private pvDescriptionTooltip As String
    Private pvIndicator As String
    Private pvIndicatorTooltip As String
    Private pvImageSource As ImageSource
    Private pvImageTooltip As String
    Private pvTitle As String
    Private pvTitleTooltip As String
#End Region

#Region "Properties accessors"
    Public Overrides Property Description As String
      Get
        Return pvDescription
      End Get
      Set(value As String)
        pvDescription = value
        NotifyPropertyChanged("Description")
      End Set
    End Property
    Public Property DescriptionTooltip As String
      Get
        Return pvDescriptionTooltip
      End Get
      Set(value As String)
        pvDescriptionTooltip = value
        NotifyPropertyChanged("DescriptionTooltip")
      End Set
    End Property
    Public Property Indicator As String
      Get
        Return pvIndicator
      End Get
      Set(value As String)
        pvIndicator = value
        NotifyPropertyChanged("Indicator")
      End Set
    End Property
    Public Property IndicatorTooltip As String
      Get
        Return pvIndicatorTooltip
      End Get
      Set(value As String)
        pvIndicatorTooltip = value
        NotifyPropertyChanged("IndicatorTooltip")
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
    Public Property ImageTooltip As String
      Get
        Return pvImageTooltip
      End Get
      Set(value As String)
        pvImageTooltip = value
        NotifyPropertyChanged("ImageTooltip")
      End Set
    End Property
    Public Property Title As String
      Get
        Return pvTitle
      End Get
      Set(value As String)
        pvTitle = value
        NotifyPropertyChanged("Title")
      End Set
    End Property
    Public Property TitleTooltip As String
      Get
        Return pvTitleTooltip
      End Get
      Set(value As String)
        pvTitleTooltip = value
        NotifyPropertyChanged("TitleTooltip")
      End Set
    End Property
#End Region

    ''' <summary>
    ''' Empties every text, sets ImageSource to Nothing, and raises PropertyChanged for each
    ''' property.
    ''' </summary>
    Public Overrides Sub Clear()
      Description = String.Empty
      DescriptionTooltip = String.Empty
      Indicator = String.Empty
      IndicatorTooltip = String.Empty
      ImageSource = Nothing
      ImageTooltip = String.Empty
      Title = String.Empty
      TitleTooltip = String.Empty
    End Sub

  End Class

#End Region

End Namespace
