' Holds one message: an id, a title, body text, a message kind, the sent time and whether it has
' an attachment. Each setter stores the value and notifies listeners by property name.
' HasNoAttachment is computed as the inverse of HasAttachment, so a view can bind to either.
Imports DaltaDex.ENUMS

Public Class TMessageType
  Inherits TBaseType

  Private pvId As Long
  Private pvTitle As String
  Private pvTMessageType As TMessageTypeEnum
  Private pvMessage As String
  Private pvSentDateTime As DateTime
  Private pvHasAttachment As Boolean
  Private pvHasNoAttachment As Boolean

  Public Property Id As Long
    Get
      Return pvId
    End Get
    Set(value As Long)
      pvId = value
      NotifyPropertyChanged("Id")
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

  Public Property Message As String
    Get
      Return pvMessage
    End Get
    Set(value As String)
      pvMessage = value
      NotifyPropertyChanged("Message")
    End Set
  End Property

  Public Property TMessageType As TMessageTypeEnum
    Get
      Return pvTMessageType
    End Get
    Set(value As TMessageTypeEnum)
      pvTMessageType = value
      NotifyPropertyChanged("TMessageType")
    End Set
  End Property

  Public Property SentDateTime As DateTime
    Get
      Return pvSentDateTime
    End Get
    Set(value As DateTime)
      pvSentDateTime = value
      NotifyPropertyChanged("SentDateTime")
    End Set
  End Property

  Public Property HasAttachment As Boolean
    Get
      Return pvHasAttachment
    End Get
    Set(value As Boolean)
      pvHasAttachment = value
      NotifyPropertyChanged("HasAttachment")
      ' HasNoAttachment has no setter of its own, so its change is announced here whenever
      ' HasAttachment is set.
      NotifyPropertyChanged("HasNoAttachment")
    End Set
  End Property

  Public ReadOnly Property HasNoAttachment As Boolean
    Get
      Return Not pvHasAttachment
    End Get
  End Property

  Public Sub New()
    Clear()
  End Sub

  ''' <summary>
  ''' Id and SentDateTime are not touched here, so a new object keeps 0 and DateTime.MinValue for
  ''' them.
  ''' </summary>
  Public Overrides Sub Clear()
    Title = String.Empty
    Message = String.Empty
    TMessageType = TMessageTypeEnum.Other
    HasAttachment = False
  End Sub

End Class
