''' <summary>
''' Holds one log entry: where it was raised (a Guid location, a short code, the executable, class,
''' method and position), its message, extra info and value, and an optional exception. Only
''' UniqueLocation raises a change notification; the other setters just store the value, so changes
''' to them do not notify listeners. No constructor is declared, so Clear does not run on creation
''' and the string fields start as Nothing until Clear is called or they are set.
''' </summary>
Public Class TLogType
  Inherits TBaseType

  Private pvUniqueLocation As Guid = Nothing
  Private pvFriendlyCode As Short
  Private pvExecutable As String
  Private pvClassName As String
  Private pvMethodName As String
  Private pvPosition As String
  Private pvMessage As String
  Private pvInfo As String
  Private pvValue As String
  Private pvException As Exception

  ''' <summary>
  ''' Overridable, unlike the other properties, so a derived type can change how the location is
  ''' stored or reported.
  ''' </summary>
  Public Overridable Property UniqueLocation As Guid
    Get
      Return pvUniqueLocation
    End Get
    Set(value As Guid)
      pvUniqueLocation = value
      NotifyPropertyChanged("UniqueLocation")
    End Set
  End Property

  Public Property FriendlyCode As Short
    Get
      Return pvFriendlyCode
    End Get
    Set(value As Short)
      pvFriendlyCode = value
    End Set
  End Property

  Public Property Executable As String
    Get
      Return pvExecutable
    End Get
    Set(value As String)
      pvExecutable = value
    End Set
  End Property

  Public Property ClassName As String
    Get
      Return pvClassName
    End Get
    Set(value As String)
      pvClassName = value
    End Set
  End Property

  Public Property MethodName As String
    Get
      Return pvMethodName
    End Get
    Set(value As String)
      pvMethodName = value
    End Set
  End Property

  Public Property Position As String
    Get
      Return pvPosition
    End Get
    Set(value As String)
      pvPosition = value
    End Set
  End Property

  Public Property Message As String
    Get
      Return pvMessage
    End Get
    Set(value As String)
      pvMessage = value
    End Set
  End Property

  Public Property Info As String
    Get
      Return pvInfo
    End Get
    Set(value As String)
      pvInfo = value
    End Set
  End Property

  Public Property Value As String
    Get
      Return pvValue
    End Get
    Set(value As String)
      pvValue = value
    End Set
  End Property

  Public Property Exception As Exception
    Get
      Return pvException
    End Get
    Set(value As Exception)
      pvException = value
    End Set
  End Property

  ''' <summary>
  ''' Resets the entry for reuse: the location becomes the default Guid and each string field
  ''' becomes empty rather than Nothing.
  ''' </summary>
  Public Overrides Sub Clear()
    UniqueLocation = Nothing
    ' Nothing assigned to a Short yields 0.
    FriendlyCode = Nothing
    Executable = String.Empty
    ClassName = String.Empty
    MethodName = String.Empty
    Position = String.Empty
    Message = String.Empty
    Info = String.Empty
    Value = String.Empty
  End Sub

End Class
