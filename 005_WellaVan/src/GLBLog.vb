' Holds one log entry as a bindable record: each setter stores its field and then raises a change
' notification through the base class's NotifyPropertyChanged. The constructors fill an entry in
' one of three ways: from a type code and a message, from a GLBExceptionBase, or from a plain
' Exception. Every constructor stamps the entry with the shared SessionUid and the current time.
' The shared counters and SessionUid belong to the class, not to an entry, so all instances read
' the same values. Tooltip and ImageSource store nothing of their own; they are built on each read
' from the entry's fields and the shared counters.
Imports CalsaZo_CONTROLS
Imports CalsaZo_EXTENSION

Public Class GLBLog
    Inherits GLBTypeBase

    Private pvfldLogId As Integer = 0
    Private pvfldSessionUid As String = String.Empty
    Private pvfldLogTypeCd As String = String.Empty
    Private pvfldDomainUid As String = String.Empty
    Private pvfldUserId As Integer = 0
    Private pvfldLocation As String = String.Empty
    ''' <summary>
    ''' MinValue is the same value that Clear produces when it assigns Nothing, since Nothing for a
    ''' DateTime in VB is DateTime.MinValue.
    ''' </summary>
    Private pvfldLogCreatedDt As DateTime = DateTime.MinValue
    Private pvfldLogMessage As String = String.Empty
    Private pvfldLogInnerException As String = String.Empty
    Private pvfldLogSource As String = String.Empty
    Private pvfldLogStackTrace As String = String.Empty
    Private pvfldLogPosition As String = String.Empty
    Private pvfldLogInfo As String = String.Empty
    Private pvfldDummy20 As String = String.Empty

    Public Property fldLogId As Integer
        Get
            Return pvfldLogId
        End Get
        Set(value As Integer)
            pvfldLogId = value
            NotifyPropertyChanged("fldLogId")
        End Set
    End Property

    Public Property fldSessionUid As String
        Get
            Return pvfldSessionUid
        End Get
        Set(value As String)
            pvfldSessionUid = value
            NotifyPropertyChanged("fldSessionUid")
        End Set
    End Property

    Public Property fldLogTypeCd As String
        Get
            Return pvfldLogTypeCd
        End Get
        Set(value As String)
            pvfldLogTypeCd = value
            NotifyPropertyChanged("fldLogTypeCd")
            ' ImageSource is derived from the type code, so bindings on it must also be told to
            ' re-read, or the icon would keep showing the old type.
            NotifyPropertyChanged("ImageSource")
        End Set
    End Property

    Public Property fldDomainUid As String
        Get
            Return pvfldDomainUid
        End Get
        Set(value As String)
            pvfldDomainUid = value
            NotifyPropertyChanged("fldDomainUid")
        End Set
    End Property

    Public Property fldUserId As Integer
        Get
            Return pvfldUserId
        End Get
        Set(value As Integer)
            pvfldUserId = value
            NotifyPropertyChanged("fldUserId")
        End Set
    End Property

    Public Property fldLocation As String
        Get
            Return pvfldLocation
        End Get
        Set(value As String)
            pvfldLocation = value
            NotifyPropertyChanged("fldLocation")
        End Set
    End Property

    Public Property fldLogCreatedDt As DateTime
        Get
            Return pvfldLogCreatedDt
        End Get
        Set(value As DateTime)
            pvfldLogCreatedDt = value
            NotifyPropertyChanged("fldLogCreatedDt")
        End Set
    End Property

    Public Property fldLogMessage As String
        Get
            Return pvfldLogMessage
        End Get
        Set(value As String)
            pvfldLogMessage = value
            NotifyPropertyChanged("fldLogMessage")
        End Set
    End Property

    Public Property fldLogInnerException As String
        Get
            Return pvfldLogInnerException
        End Get
        Set(value As String)
            pvfldLogInnerException = value
            NotifyPropertyChanged("fldLogInnerException")
        End Set
    End Property

    Public Property fldLogSource As String
        Get
            Return pvfldLogSource
        End Get
        Set(value As String)
            pvfldLogSource = value
            NotifyPropertyChanged("fldLogSource")
        End Set
    End Property

    Public Property fldLogStackTrace As String
        Get
            Return pvfldLogStackTrace
        End Get
        Set(value As String)
            pvfldLogStackTrace = value
            NotifyPropertyChanged("fldLogStackTrace")
        End Set
    End Property

    Public Property fldLogPosition As String
        Get
            Return pvfldLogPosition
        End Get
        Set(value As String)
            pvfldLogPosition = value
            NotifyPropertyChanged("fldLogPosition")
        End Set
    End Property

    Public Property fldLogInfo As String
        Get
            Return pvfldLogInfo
        End Get
        Set(value As String)
            pvfldLogInfo = value
            NotifyPropertyChanged("fldLogInfo")
        End Set
    End Property

    Public Property fldDummy20 As String    'reserved for later...
        Get
            Return pvfldDummy20
        End Get
        Set(value As String)
            pvfldDummy20 = value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

    ''' <summary>
    ''' Built on each read from the position and the shared counters, with no separator before the
    ''' bracket; for example, position "Main.Load" with totals 5, 1 and 2 gives "Main.Load[T:5 E:1
    ''' W:2]". The setter ignores its value and only raises the notification, so assigning anything
    ''' forces bound tooltips to re-read the counts.
    ''' </summary>
    Public Property Tooltip As String
        Get
            Dim lvStr As String = String.Empty
            If fldLogPosition <> String.Empty Then lvStr = fldLogPosition
            lvStr &= "[" &
                "T:" & CountTotal &
                " E:" & CountException &
                " W:" & CountWarning &
                "]"
            Return lvStr
        End Get
        Set(value As String)
            NotifyPropertyChanged("Tooltip")
        End Set
    End Property

    ''' <summary>
    ''' One session id for the whole process, shared by every log entry until it is reassigned.
    ''' </summary>
    Private Shared pvSessionUid As String = String.Empty
    Public Shared Property SessionUid As String
        Get
            ' The first read creates a GUID lazily, so the id exists only once someone asks for
            ' it.
            If pvSessionUid = String.Empty Then pvSessionUid = Guid.NewGuid.ToString
            Return pvSessionUid
        End Get
        Set(value As String)
            ' Assigning an empty string produces a fresh GUID instead, so the getter never returns
            ' an empty id.
            If value = String.Empty Then value = Guid.NewGuid.ToString
            pvSessionUid = value
        End Set
    End Property

    ''' <summary>
    ''' The counters are shared across all instances and are not changed anywhere in this class;
    ''' Tooltip reads only the total, exception and warning counts.
    ''' </summary>
    Public Shared Property CountTotal As Integer
    Public Shared Property CountUndefined As Integer
    Public Shared Property CountException As Integer
    Public Shared Property CountWarning As Integer
    Public Shared Property CountInformation As Integer
    Public Shared Property CountMessage As Integer
    Public Shared Property CountEvent As Integer
    Public Shared Property CountTrace As Integer
    Public Shared Property CountDebug As Integer
    Public Shared Property CountStatistic As Integer
    Public Shared Property CountTranslation As Integer

    ''' <summary>
    ''' Maps the type code to a size-16 icon. Codes not listed here, such as EVENT or STATISTIC
    ''' (which do have counters) or the empty code left by Clear, yield Nothing. As with Tooltip,
    ''' the setter discards its value and only raises a notification.
    ''' </summary>
    Public Property ImageSource As Windows.Media.ImageSource
        Get
            Dim lvImageSource As Windows.Media.ImageSource = Nothing
            Select Case fldLogTypeCd
                Case "UNDEFINED" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "UNDEFINED", 16)
                Case "EXCEPTION" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "EXCEPTION", 16)
                Case "WARNING" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "WARNING", 16)
                Case "INFORMATION" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "INFORMATION", 16)
                Case "MESSAGE" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "MESSAGE", 16)
                Case "TRACE" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "TRACE", 16)
                Case "DEBUG" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "DEBUG", 16)
                Case "TRANSLATION" : lvImageSource = GLBResource.ConvertUri("DrameLia01S", "logtypecd", "TRANSLATION", 16)
            End Select
            Return lvImageSource
        End Get
        Set(value As Windows.Media.ImageSource)
            NotifyPropertyChanged("ImageSource")
        End Set
    End Property

    Public Sub New(pLogTypeCd As String, pLogMessage As String)
        ' Calls the base class's Constructor before any field is filled, so the property setters
        ' and their notifications run on an already initialised object.
        Constructor()
        fldLogId = 0
        ' Copies the current shared id into the entry, so reassigning SessionUid later does not
        ' change entries that already exist.
        fldSessionUid = SessionUid
        fldLogTypeCd = pLogTypeCd
        fldLogCreatedDt = Now
        ' This overload and the parameterless one record the local machine name, whereas the plain
        ' Exception overload leaves the location empty.
        fldLocation = Environment.MachineName
        fldLogMessage = pLogMessage
    End Sub
    Public Sub New()
        Constructor()
        fldLogId = 0
        fldSessionUid = SessionUid
        fldLogTypeCd = "UNDEFINED"
        fldLogCreatedDt = Now
        fldLocation = Environment.MachineName
    End Sub
    Public Sub New(pLogException As GLBExceptionBase)
        ' Passes the exception to the base Constructor overload instead of the parameterless one.
        Constructor(pLogException)
        fldLogId = 0
        fldSessionUid = SessionUid
        fldLogTypeCd = "EXCEPTION"
        fldDomainUid = pLogException.DomainUid
        fldUserId = pLogException.UserId
        fldLocation = pLogException.Location
        fldLogCreatedDt = Now
        fldLogMessage = pLogException.Message
        ' Only the first inner exception's message is kept; any deeper chain is not recorded.
        If Not (pLogException.InnerException Is Nothing) Then
            fldLogInnerException = pLogException.InnerException.Message
        Else
            fldLogInnerException = String.Empty
        End If
        fldLogSource = pLogException.Source
        fldLogStackTrace = pLogException.StackTrace
        fldLogPosition = pLogException.LogPosition
        fldLogInfo = pLogException.LogInfo
    End Sub
    Public Sub New(pLogException As Exception)
        ' The plain exception is wrapped in a new GLBExceptionBase only for the base Constructor.
        ' The domain, user, location, position and info fields below are set to empty or zero
        ' rather than read from that wrapper.
        Constructor(New GLBExceptionBase(pLogException))
        fldLogId = 0
        fldSessionUid = SessionUid
        fldLogTypeCd = "EXCEPTION"
        fldDomainUid = String.Empty
        fldUserId = 0
        fldLocation = String.Empty
        fldLogCreatedDt = Now
        fldLogMessage = pLogException.Message
        If Not (pLogException.InnerException Is Nothing) Then
            fldLogInnerException = pLogException.InnerException.Message
        Else
            fldLogInnerException = String.Empty
        End If
        fldLogSource = pLogException.Source
        fldLogStackTrace = pLogException.StackTrace
        fldLogPosition = String.Empty
        fldLogInfo = String.Empty
    End Sub
    ''' <summary>
    ''' Resets every field through its setter, so each change raises a notification. The session id
    ''' is stamped again from the shared value rather than cleared. The empty type code makes
    ''' ImageSource return Nothing, and assigning Nothing to the date stores DateTime.MinValue.
    ''' </summary>
    Public Overrides Sub Clear()
        fldLogId = 0
        fldSessionUid = SessionUid
        fldLogTypeCd = String.Empty
        fldDomainUid = String.Empty
        fldUserId = 0
        fldLocation = String.Empty
        fldLogCreatedDt = Nothing
        fldLogMessage = String.Empty
        fldLogInnerException = String.Empty
        fldLogSource = String.Empty
        fldLogStackTrace = String.Empty
        fldLogPosition = String.Empty
        fldLogInfo = String.Empty
        fldDummy20 = String.Empty
    End Sub

End Class
