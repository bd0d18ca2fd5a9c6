' Extends the generated TARTREPVN record with a local version and with progress fields for running
' work, each of which raises a change notification when set. It also adds a read-only text derived
' from fldType.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

  <Serializable()> _
  Public Class TARTREPVNExt
    Inherits TARTREPVNBase



#Region "50 Property Definitions"

    Private pvLocalVersion As Integer
    Public Property LocalVersion() As Integer
      Get
        Return pvLocalVersion
      End Get
      Set(ByVal value As Integer)
        pvLocalVersion = value
        NotifyPropertyChanged("LocalVersion")
      End Set
    End Property

    ''' <summary>
    ''' ProgressState, ProgressInfo, ProgressValue and IsProcessing are plain stored values; this
    ''' class sets none of them and places no range on them.
    ''' </summary>
    Private pvProgressState As Short
    Public Property ProgressState() As Short
      Get
        Return pvProgressState
      End Get
      Set(ByVal value As Short)
        pvProgressState = value
        NotifyPropertyChanged("ProgressState")
      End Set
    End Property

    Private pvProgressInfo As String
    Public Property ProgressInfo() As String
      Get
        Return pvProgressInfo
      End Get
      Set(ByVal value As String)
        pvProgressInfo = value
        NotifyPropertyChanged("ProgressInfo")
      End Set
    End Property

    Private pvProgressValue As Integer
    Public Property ProgressValue() As Integer
      Get
        Return pvProgressValue
      End Get
      Set(ByVal value As Integer)
        pvProgressValue = value
        NotifyPropertyChanged("ProgressValue")
      End Set
    End Property

    Private pvIsProcessing As Boolean
    Public Property IsProcessing() As Boolean
      Get
        Return pvIsProcessing
      End Get
      Set(ByVal value As Boolean)
        pvIsProcessing = value
        NotifyPropertyChanged("IsProcessing")
      End Set
    End Property

#End Region

    ''' <summary>
    ''' Maps fldType to its description by passing the matching enum value to
    ''' NorvaTo.ENUMS.EnumHelper.GetEnumDescription. For example, fldType set to Sales returns the
    ''' description of TARTRepVNTypeEnum.Sales. Any value other than Purchase, Sales, Languages or
    ''' Properties matches no case and returns String.Empty. The text is recomputed on each read,
    ''' and no notification is raised for it when fldType changes.
    ''' </summary>
    Public ReadOnly Property TypeDescription() As String
      Get
        Dim vResult As String = String.Empty
        Select Case fldType
          Case ENUMS.TARTRepVNTypeEnum.Purchase
            vResult = NorvaTo.ENUMS.EnumHelper.GetEnumDescription(ENUMS.TARTRepVNTypeEnum.Purchase)
          Case (ENUMS.TARTRepVNTypeEnum.Sales)
            vResult = NorvaTo.ENUMS.EnumHelper.GetEnumDescription(ENUMS.TARTRepVNTypeEnum.Sales)
          Case (ENUMS.TARTRepVNTypeEnum.Languages)
            vResult = NorvaTo.ENUMS.EnumHelper.GetEnumDescription(ENUMS.TARTRepVNTypeEnum.Languages)
          Case (ENUMS.TARTRepVNTypeEnum.Properties)
            vResult = NorvaTo.ENUMS.EnumHelper.GetEnumDescription(ENUMS.TARTRepVNTypeEnum.Properties)
        End Select
        Return vResult
      End Get
    End Property

  End Class
End Namespace
