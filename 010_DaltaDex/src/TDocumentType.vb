' Describes a document tied to an order: its file name, document type, order reference and order
' creation time. Each setter stores the value and then calls NotifyPropertyChanged with the
' property's name, so bound views refresh. The constructor runs Clear to set the starting values.
Imports DaltaDex.ENUMS

Public Class TDocumentType
  Inherits TBaseType

  ''' <summary>
  ''' Backs the DocumentFileName property, which also uses DocumentFileName as its
  ''' change-notification name.
  ''' </summary>
  Private pvDocumentUri As String
  Private pvDocumentType As TDocumentTypeEnum
  Private pvOrderReference As String
  Private pvOrderCreationDateTime As DateTime

  Public Property DocumentFileName As String
    Get
      Return pvDocumentUri
    End Get
    Set(value As String)
      pvDocumentUri = value
      NotifyPropertyChanged("DocumentFileName")
    End Set
  End Property

  Public Property DocumentType As TDocumentTypeEnum
    Get
      Return pvDocumentType
    End Get
    Set(value As TDocumentTypeEnum)
      pvDocumentType = value
      NotifyPropertyChanged("DocumentType")
    End Set
  End Property

  Public Property OrderReference As String
    Get
      Return pvOrderReference
    End Get
    Set(value As String)
      pvOrderReference = value
      NotifyPropertyChanged("OrderReference")
    End Set
  End Property

  Public Property OrderCreationDateTime As DateTime
    Get
      Return pvOrderCreationDateTime
    End Get
    Set(value As DateTime)
      pvOrderCreationDateTime = value
      NotifyPropertyChanged("OrderCreationDateTime")
    End Set
  End Property

  Public Sub New()
    Clear()
  End Sub

  Public Overrides Sub Clear()
    DocumentFileName = String.Empty
    ' Zero is the enum's default underlying value, whether or not a named member uses it.
    DocumentType = 0
    OrderReference = String.Empty
    OrderCreationDateTime = DateTime.MinValue
  End Sub

End Class
