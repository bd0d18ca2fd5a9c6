' Defines a log record whose 22 properties each keep a private backing field and pass their own
' name to NotifyPropertyChanged when set, plus two collection types that hold TGLBLogExt items.
' Three of the four constructors fill the record for immediate use. One builds it from any
' Exception, one from a GLBExceptionBase that carries domain, location and user data, and one from
' a log type code and message text. Each constructor first hands a GLBExceptionBase, or a typed
' Nothing, to the inherited Constructor. The three that take arguments then stamp the local
' creation time and the machine name. Clear resets the record, and ShallowClone copies it as the
' TGLBLogExt type.
Option Explicit On
Option Strict On

Imports WellaVan.EXT

Namespace BASE

    ''' <summary>
    ''' The properties are Overridable, so a derived type such as TGLBLogExt can change how any
    ''' single field is read or written. ShallowClone relies on the runtime instance being that
    ''' derived type.
    ''' </summary>
    Public Class TGLBLogBase
        Inherits GLBTypeBase

#Region "Properties"

#Region "ID"

        Private pvId As Int32
        Public Overridable Property fldId As Int32
            Get
                Return pvId
            End Get
            Set(value As Int32)
                pvId = value
                ' Every setter passes its own property name as a literal string. If a property is
                ' renamed and this literal is not changed to match, the change is reported under
                ' the old name.
                NotifyPropertyChanged("fldId")
            End Set
        End Property

#End Region

#Region "TypeCd"

        Private pvTypeCd As String
        Public Overridable Property fldTypeCd As String
            Get
                Return pvTypeCd
            End Get
            Set(value As String)
                pvTypeCd = value
                NotifyPropertyChanged("fldTypeCd")
            End Set
        End Property

#End Region

#Region "UniqueLocation"

        ''' <summary>
        ''' Initialising a Guid with Nothing gives its default value, which is the same value that
        ''' the constructors and Clear assign.
        ''' </summary>
        Private pvUniqueLocation As Guid = Nothing
        Public Overridable Property fldUniqueLocation As Guid
            Get
                Return pvUniqueLocation
            End Get
            Set(value As Guid)
                pvUniqueLocation = value
                NotifyPropertyChanged("fldUniqueLocation")
            End Set
        End Property

#End Region

#Region "FriendlyCode"

        Private pvFriendlyCode As Int16
        Public Overridable Property fldFriendlyCode As Int16
            Get
                Return pvFriendlyCode
            End Get
            Set(value As Int16)
                pvFriendlyCode = value
                NotifyPropertyChanged("fldFriendlyCode")
            End Set
        End Property

#End Region

#Region "Dummy_3"

        Private pvDummy_3 As String
        Public Overridable Property fldDummy_3 As String
            Get
                Return pvDummy_3
            End Get
            Set(value As String)
                pvDummy_3 = value
                NotifyPropertyChanged("fldDummy_3")
            End Set
        End Property

#End Region

#Region "CreatedDt"

        ''' <summary>
        ''' Holds the local time from Now() when the object is built by one of the three
        ''' constructors that take arguments. Clear sets it to DateTime.MinValue.
        ''' </summary>
        Private pvCreatedDt As DateTime
        Public Overridable Property fldCreatedDt As DateTime
            Get
                Return pvCreatedDt
            End Get
            Set(value As DateTime)
                pvCreatedDt = value
                NotifyPropertyChanged("fldCreatedDt")
            End Set
        End Property

#End Region

#Region "SessionUid"

        Private pvSessionUid As String
        Public Overridable Property fldSessionUid As String
            Get
                Return pvSessionUid
            End Get
            Set(value As String)
                pvSessionUid = value
                NotifyPropertyChanged("fldSessionUid")
            End Set
        End Property

#End Region

#Region "DomainUid"

        Private pvDomainUid As String
        Public Overridable Property fldDomainUid As String
            Get
                Return pvDomainUid
            End Get
            Set(value As String)
                pvDomainUid = value
                NotifyPropertyChanged("fldDomainUid")
            End Set
        End Property

#End Region

#Region "UserId"

        Private pvUserId As Int32
        Public Overridable Property fldUserId As Int32
            Get
                Return pvUserId
            End Get
            Set(value As Int32)
                pvUserId = value
                NotifyPropertyChanged("fldUserId")
            End Set
        End Property

#End Region

#Region "Machine"

        Private pvMachine As String
        Public Overridable Property fldMachine As String
            Get
                Return pvMachine
            End Get
            Set(value As String)
                pvMachine = value
                NotifyPropertyChanged("fldMachine")
            End Set
        End Property

#End Region

#Region "Executable"

        Private pvExecutable As String
        Public Overridable Property fldExecutable As String
            Get
                Return pvExecutable
            End Get
            Set(value As String)
                pvExecutable = value
                NotifyPropertyChanged("fldExecutable")
            End Set
        End Property

#End Region

#Region "ClassName"

        Private pvClassName As String
        Public Overridable Property fldClassName As String
            Get
                Return pvClassName
            End Get
            Set(value As String)
                pvClassName = value
                NotifyPropertyChanged("fldClassName")
            End Set
        End Property

#End Region

#Region "MethodName"

        Private pvMethodName As String
        Public Overridable Property fldMethodName As String
            Get
                Return pvMethodName
            End Get
            Set(value As String)
                pvMethodName = value
                NotifyPropertyChanged("fldMethodName")
            End Set
        End Property

#End Region

#Region "Position"

        Private pvPosition As String
        Public Overridable Property fldPosition As String
            Get
                Return pvPosition
            End Get
            Set(value As String)
                pvPosition = value
                NotifyPropertyChanged("fldPosition")
            End Set
        End Property

#End Region

#Region "Message"

        Private pvMessage As String
        Public Overridable Property fldMessage As String
            Get
                Return pvMessage
            End Get
            Set(value As String)
                pvMessage = value
                NotifyPropertyChanged("fldMessage")
            End Set
        End Property

#End Region

#Region "Info"

        Private pvInfo As String
        Public Overridable Property fldInfo As String
            Get
                Return pvInfo
            End Get
            Set(value As String)
                pvInfo = value
                NotifyPropertyChanged("fldInfo")
            End Set
        End Property

#End Region

#Region "Value"

        Private pvValue As String
        Public Overridable Property fldValue As String
            Get
                Return pvValue
            End Get
            Set(value As String)
                pvValue = value
                NotifyPropertyChanged("fldValue")
            End Set
        End Property

#End Region

#Region "ExMessage"

        Private pvExMessage As String
        Public Overridable Property fldExMessage As String
            Get
                Return pvExMessage
            End Get
            Set(value As String)
                pvExMessage = value
                NotifyPropertyChanged("fldExMessage")
            End Set
        End Property

#End Region

#Region "ExInner"

        Private pvExInner As String
        Public Overridable Property fldExInner As String
            Get
                Return pvExInner
            End Get
            Set(value As String)
                pvExInner = value
                NotifyPropertyChanged("fldExInner")
            End Set
        End Property

#End Region

#Region "ExSource"

        Private pvExSource As String
        Public Overridable Property fldExSource As String
            Get
                Return pvExSource
            End Get
            Set(value As String)
                pvExSource = value
                NotifyPropertyChanged("fldExSource")
            End Set
        End Property

#End Region

#Region "ExStackTrace"

        Private pvExStackTrace As String
        Public Overridable Property fldExStackTrace As String
            Get
                Return pvExStackTrace
            End Get
            Set(value As String)
                pvExStackTrace = value
                NotifyPropertyChanged("fldExStackTrace")
            End Set
        End Property

#End Region

#Region "Dummy_200"

        Private pvDummy200 As String
        Public Overridable Property fldDummy200 As String
            Get
                Return pvDummy200
            End Get
            Set(value As String)
                pvDummy200 = value
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property

#End Region

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Assigns no properties itself, unlike the other constructors.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The typed Nothing makes this call bind to the inherited Constructor's
            ' GLBExceptionBase parameter rather than leaving an untyped Nothing to resolve.
            Constructor(CType(Nothing, GLBExceptionBase))
        End Sub

        ''' <summary>
        ''' pException must not be Nothing. Its members are read directly, so a null argument raises
        ''' NullReferenceException at the InnerException check, after the time and machine fields
        ''' are already set.
        ''' </summary>
        Public Sub New(pException As Exception)
            MyBase.New()

            ' The inherited Constructor receives Nothing here. The details of pException are
            ' copied field by field below instead.
            Dim logException As GLBExceptionBase = Nothing
            Constructor(logException)

            fldCreatedDt = Now()
            fldDomainUid = String.Empty
            fldDummy200 = String.Empty

            ' Only the inner exception's message is kept, not its type or its stack. With no inner
            ' exception the field becomes an empty string.
            If pException.InnerException IsNot Nothing Then
                fldExInner = pException.InnerException.Message.ToString
            Else
                fldExInner = String.Empty
            End If

            If pException.Message IsNot Nothing Then
                fldExMessage = pException.Message.ToString
            Else
                fldExMessage = String.Empty
            End If

            ' Source and StackTrace have no Else branch, so when either is absent its field keeps
            ' its current value rather than becoming an empty string. An exception created with
            ' New but never thrown has no stack trace.
            If pException.Source IsNot Nothing Then fldExSource = pException.Source.ToString
            If pException.StackTrace IsNot Nothing Then fldExStackTrace = pException.StackTrace.ToString
            ' Assigning Nothing to the value-type fields gives their defaults: 0 for fldId,
            ' fldUserId and fldFriendlyCode, and the default Guid for fldUniqueLocation.
            fldId = Nothing
            fldInfo = String.Empty
            fldExecutable = String.Empty
            ' Environment.MachineName is the local computer's NetBIOS name, read at construction
            ' time.
            fldMachine = Environment.MachineName
            fldMessage = String.Empty
            fldMethodName = String.Empty
            fldPosition = String.Empty
            fldSessionUid = String.Empty
            fldUniqueLocation = Nothing
            fldFriendlyCode = Nothing
            ' The record is tagged through the shared CDLogType constant, so it carries
            ' "EXCEPTION" and code that compares against that constant keeps matching.
            fldTypeCd = CD.CDLogType.cException
            fldUserId = Nothing
            fldValue = String.Empty
        End Sub

        ''' <summary>
        ''' Builds a record that is not about an exception, so every exception field is an empty
        ''' string. pLogTypeCd becomes fldTypeCd exactly as given, with no check against CDLogType,
        ''' and pMessage is stored unchanged, even when it is Nothing. For example, New
        ''' TGLBLogBase(CD.CDLogType.cWarning, "Disk low") yields fldTypeCd "WARNING" and fldMessage
        ''' "Disk low".
        ''' </summary>
        Public Sub New(pLogTypeCd As String, pMessage As String)
            MyBase.New()

            Constructor(CType(Nothing, GLBExceptionBase))

            fldCreatedDt = Now()
            fldDomainUid = String.Empty
            fldDummy200 = String.Empty
            fldExInner = String.Empty
            fldExMessage = String.Empty
            fldExSource = String.Empty
            fldExStackTrace = String.Empty
            fldId = Nothing
            fldInfo = String.Empty
            fldExecutable = String.Empty
            fldMachine = Environment.MachineName
            fldMessage = pMessage
            fldMethodName = String.Empty
            fldPosition = String.Empty
            fldSessionUid = String.Empty
            fldUniqueLocation = Nothing
            fldFriendlyCode = Nothing
            fldTypeCd = pLogTypeCd
            fldUserId = Nothing
            fldValue = String.Empty
        End Sub

        ''' <summary>
        ''' pLogException must not be Nothing, because DomainUid, Location and UserId are read from
        ''' it directly. Its Location goes into fldExecutable, and its DomainUid and UserId go into
        ''' the matching fields. The object itself is also passed to the inherited Constructor.
        ''' </summary>
        Public Sub New(pLogException As GLBExceptionBase)
            MyBase.New()

            Constructor(pLogException)

            fldClassName = String.Empty
            fldCreatedDt = Now()
            fldDomainUid = pLogException.DomainUid
            fldDummy200 = String.Empty
            ' Handles the inner message and the message the same way as the Exception overload,
            ' written here as single-line If/Else statements.
            If pLogException.InnerException IsNot Nothing Then fldExInner = pLogException.InnerException.Message.ToString Else fldExInner = String.Empty
            If pLogException.Message IsNot Nothing Then fldExMessage = pLogException.Message.ToString Else fldExMessage = String.Empty
            If pLogException.Source IsNot Nothing Then fldExSource = pLogException.Source.ToString
            If pLogException.StackTrace IsNot Nothing Then fldExStackTrace = pLogException.StackTrace.ToString
            fldId = Nothing
            fldInfo = String.Empty
            fldExecutable = pLogException.Location
            fldMachine = Environment.MachineName
            fldMessage = String.Empty
            fldMethodName = String.Empty
            fldPosition = String.Empty
            fldSessionUid = String.Empty
            fldUniqueLocation = Nothing
            fldFriendlyCode = Nothing
            fldTypeCd = CD.CDLogType.cException
            fldUserId = pLogException.UserId
            fldValue = String.Empty
        End Sub

#End Region

#Region "Functions/Subs"


        ''' <summary>
        ''' Unlike the constructors, Clear also sets fldMachine and fldTypeCd to empty strings and
        ''' sets fldCreatedDt to DateTime.MinValue. A cleared record therefore carries no log type,
        ''' time or machine. Each assignment goes through its setter, so NotifyPropertyChanged is
        ''' called once per field.
        ''' </summary>
        Public Overrides Sub Clear()
            fldClassName = String.Empty
            fldCreatedDt = Nothing
            fldDomainUid = String.Empty
            fldDummy200 = String.Empty
            fldExInner = String.Empty
            fldExMessage = String.Empty
            fldExSource = String.Empty
            fldExStackTrace = String.Empty
            fldId = Nothing
            fldInfo = String.Empty
            fldExecutable = String.Empty
            fldMachine = String.Empty
            fldMessage = String.Empty
            fldMethodName = String.Empty
            fldPosition = String.Empty
            fldSessionUid = String.Empty
            fldUniqueLocation = Nothing
            fldFriendlyCode = Nothing
            fldTypeCd = String.Empty
            fldUserId = Nothing
            fldValue = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field by value, so string references are shared. The CType
        ''' succeeds only when this object's runtime type is TGLBLogExt or derives from it;
        ''' otherwise it throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As TGLBLogExt
            Return CType(Me.MemberwiseClone(), TGLBLogExt)
        End Function

#End Region

    End Class
    ''' <summary>
    ''' A plain Collection(Of TGLBLogExt) that raises no change events when items are added or
    ''' removed.
    ''' </summary>
    Public Class TGLBLogCollBase
        Inherits System.Collections.ObjectModel.Collection(Of TGLBLogExt)

    End Class
    ''' <summary>
    ''' ObservableCollection raises CollectionChanged on each add, remove, replace or move, so bound
    ''' views update as log records are added.
    ''' </summary>
    Public Class TGLBLogCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of TGLBLogExt)

    End Class

End Namespace
