''' <summary>
''' GLBException Type.
''' </summary>
''' <remarks>
''' Enables advanced Exception Handling.
''' </remarks>
Public Class GLBExceptionBase

  Inherits Exception

#Region " Member Variables "

  Private pvDomainUid As String    'Domain Size

  ' Excepion Code
  Private pvErrorCd As String    'Domain Size

  ' Original Exception
  Private pvException As Exception

  ' Error Code
  Private pvFriendlyCode As Short

  Private pvHelpLink As String

  ' Nested Exception
  Private pvInnerException As Exception

  ' Location of Error
  Private pvLocation As String

  Private pvLogInfo As String

  Private pvLogPosition As String

  ''' <summary>
  ''' Message and StackTrace are read-only overrides, so their backing fields are written only in
  ''' Constructor.
  ''' </summary>
  Private pvMessage As String

  ' Source of Error
  Private pvSource As String

  ' Stack Trace of Error
  Private pvStackTrace As String

  ' Method throwing error
  Private pvTargetSite As System.Reflection.MethodBase

  'Unique Error Location
  Private pvUniqueLocation As System.Guid

  'Unique User Id
  Private pvUserId As Integer

#End Region

#Region " Properties "

  ''' <summary>
  '''ErrorCd. Overrides of basic Exception ErrorCd Code
  ''' </summary>
  ''' <remarks></remarks>
  Public Property ErrorCd() As String
    Get
      Return pvErrorCd
    End Get
    Set(ByVal Value As String)
      pvErrorCd = Value
    End Set
  End Property

  '' Exception
  Public Property Exception() As Exception
    Get
      Return pvException
    End Get
    Set(ByVal value As Exception)
      pvException = value
    End Set
  End Property

  ''' <summary>
  ''' Link a KBbase readme to the Excepion.
  ''' </summary>
  ''' <remarks></remarks>
  Public Overrides Property HelpLink() As String
    Get
      Return pvHelpLink
    End Get
    Set(ByVal Value As String)
      pvHelpLink = Value
    End Set
  End Property

  ''' <summary>
  '''Location. An additional method for saving the locaction of the error.
  ''' </summary>
  ''' <remarks></remarks>
  Public Property Location() As String
    Get
      Return pvLocation
    End Get
    Set(ByVal Value As String)
      pvLocation = Value
    End Set
  End Property

  ''' <summary>
  '''Source. The name of the object that caused the error.
  ''' </summary>
  ''' <remarks></remarks>
  Public Overrides Property Source() As String
    Get
      Return pvSource
    End Get
    Set(ByVal Value As String)
      pvSource = Value
    End Set
  End Property

  ''' <summary>
  ''' StackTrace. The active method causing the error.
  ''' </summary>
  ''' <remarks>
  ''' Lists each method called up to the code causing the Exception
  ''' as well as parameters passed to each method
  ''' </remarks>
  Public Overrides ReadOnly Property StackTrace() As String
    Get
      ' Returns the wrapped exception's trace as captured at construction, not where this object
      ' is thrown. It is Nothing when no exception was wrapped.
      Return pvStackTrace
    End Get
  End Property

  ''' <summary>
  ''' Description. Basic information.
  ''' </summary>
  ''' <remarks></remarks>
  Public Overrides ReadOnly Property Message() As String
    Get
      ' Nothing, not an empty string, when constructed without an exception.
      Return pvMessage
    End Get
  End Property

  ''' <summary>
  ''' DomainUid.
  ''' </summary>
  ''' <remarks></remarks>
  Public Property DomainUid() As String
    Get
      Return pvDomainUid
    End Get
    Set(ByVal Value As String)
      pvDomainUid = Value
    End Set
  End Property

  ''' <summary>
  ''' UserID if implementing security in your application.
  ''' </summary>
  ''' <remarks>
  ''' Please note no checking is performed to verify the validity of the UserId.
  ''' </remarks>
  Public Property UserId() As Integer
    Get
      Return pvUserId
    End Get

    Set(ByVal Value As Integer)
      pvUserId = Value
    End Set
  End Property

  ''' <summary>
  ''' LogPosition. Soft coding you error locations such as the method where the Event occurred
  ''' way replace using the Location Property.
  ''' </summary>
  ''' <remarks></remarks>
  Public Property LogPosition() As String
    Get
      Return pvLogPosition
    End Get
    Set(ByVal Value As String)
      pvLogPosition = Value
    End Set
  End Property

  ''' <summary>
  ''' LogInfo. This property is often not set and is free
  ''' for you use to code different Exceptions into one group.
  ''' </summary>
  ''' <remarks></remarks>
  Public Property LogInfo() As String
    Get
      Return pvLogInfo
    End Get
    Set(ByVal Value As String)
      pvLogInfo = Value
    End Set
  End Property

  ''' <summary>
  ''' FriendlyCode. Often used as an enumaration index.
  ''' </summary>
  ''' <remarks></remarks>
  Public Property FriendlyCode() As Short
    Get
      Return pvFriendlyCode
    End Get
    Set(ByVal Value As Short)
      pvFriendlyCode = Value
    End Set
  End Property

  ''' <summary>
  ''' UniqueLocation.  Can be used in pace of method name for errors in the same method.
  ''' </summary>
  ''' <remarks></remarks>
  Public Property UniqueLocation() As System.Guid
    Get
      Return pvUniqueLocation
    End Get
    Set(ByVal Value As System.Guid)
      pvUniqueLocation = Value
    End Set
  End Property

#End Region

#Region " Constructors "

  Public Sub New()
    pvUserId = 0
    pvDomainUid = String.Empty
    ' Assigning Nothing to a Guid gives Guid.Empty.
    pvUniqueLocation = Nothing
    pvLocation = String.Empty
    pvErrorCd = String.Empty
    pvLogPosition = String.Empty
    pvLogInfo = String.Empty
    ' With a Nothing argument Constructor copies nothing, so Message, Source, StackTrace and
    ' HelpLink stay Nothing.
    Dim ex As Exception = Nothing
    Me.Constructor(ex)
  End Sub

  ''' <summary>
  ''' Constructor which wrappers a standard exception in a GLBException
  ''' </summary>
  ''' <remarks>
  ''' This constructor supports exception chaining which allows the preservation
  ''' of the orginal exception contents. This is a powerful error trapping feature
  ''' </remarks>
  Public Sub New(ByVal pException As Exception)

    pvDomainUid = String.Empty
    pvUniqueLocation = Nothing
    pvLocation = String.Empty
    pvErrorCd = String.Empty
    pvLogPosition = String.Empty
    pvLogInfo = String.Empty
    pvUserId = 0
    ' Constructor runs last in every overload. It leaves the domain, user, location and log fields
    ' alone.
    Constructor(pException)
  End Sub

  ''' <summary>
  ''' Constructor which wrappers a standard exception in a GLBException
  ''' </summary>
  ''' <param name="pDomainUid">Default domain String</param>
  ''' <param name="pFriendlyCode">Enumeration with a few domain errors</param>
  ''' <remarks>
  ''' This constructor supports exception chaining which allows the preservation
  ''' of the orginal exception contents. This is a powerful error trapping feature
  ''' </remarks>
  Public Sub New(ByVal pException As Exception, ByVal pDomainUid As String, ByVal pFriendlyCode As Short)

    ' Defaults are set first and the parameters below overwrite them. Moving the resets after
    ' those lines would wipe DomainUid and FriendlyCode.
    pvDomainUid = String.Empty
    pvUniqueLocation = Nothing
    pvLocation = String.Empty
    pvErrorCd = String.Empty
    pvLogPosition = String.Empty
    pvLogInfo = String.Empty
    pvUserId = 0

    'Temp
    Me.DomainUid = pDomainUid
    Me.FriendlyCode = pFriendlyCode

    Constructor(pException)
  End Sub

  ''' <summary>
  ''' Constructor which wrappers a standard exception in a GLBException
  ''' </summary>
  ''' <param name="pCurrentMethod">Name of the current method or Me.GetType().Name + "." + System.Reflection.MethodBase.GetCurrentMethod().Name which
  ''' </param>
  ''' <param name="pLogPosition">Any location information you desire</param>
  ''' <remarks>
  ''' This constructor supports exception chaining which allows the preservation
  ''' of the orginal exception contents. This is a powerful error trapping feature
  ''' </remarks>
  Public Sub New(ByVal pException As Exception, ByVal pCurrentMethod As String, ByVal pLogPosition As String)

    pvDomainUid = String.Empty
    pvUniqueLocation = Nothing
    pvLocation = String.Empty
    pvErrorCd = String.Empty
    pvLogPosition = String.Empty
    pvLogInfo = String.Empty
    pvUserId = 0

    ' Example: "Orders.Save" and "step 2" give "Orders.Save - step 2". A Nothing part concatenates
    ' as empty, so the " - " separator is still present.
    Me.LogPosition = (pCurrentMethod + " - " + pLogPosition)

    Constructor(pException)
  End Sub

  ''' <summary>
  ''' Constructor which wrappers a standard exception in a GLBException
  ''' </summary>
  ''' <param name="pLogPosition">Any location information you desire</param>
  ''' <param name="pCurrentMethod">Name of the current method or Me.GetType().Name + "." + System.Reflection.MethodBase.GetCurrentMethod().Name which
  ''' </param>
  ''' <param name="pLogInfo">Any user defined text information</param>
  ''' <remarks>
  ''' This constructor supports exception chaining which allows the preservation
  ''' of the orginal exception contents. This is a powerful error trapping feature
  ''' </remarks>
  Public Sub New(ByVal pException As Exception, ByVal pCurrentMethod As String, ByVal pLogPosition As String, ByVal pLogInfo As String)

    pvDomainUid = String.Empty
    pvUniqueLocation = Nothing
    pvLocation = String.Empty
    pvErrorCd = String.Empty
    pvLogPosition = String.Empty
    pvLogInfo = String.Empty
    pvUserId = 0

    ' Same "method - position" format as the three-argument overload.
    Me.LogPosition = (pCurrentMethod + " - " + pLogPosition)
    Me.LogInfo = pLogInfo

    Constructor(pException)
  End Sub

  ''' <summary>
  ''' Takes over the contents of a standard exception
  ''' </summary>
  ''' <remarks>
  ''' This supports exception chaining which allows the preservation
  ''' of the orginal exception contents. This is a powerful error trapping feature
  ''' </remarks>
  Private Sub Constructor(ByVal pException As Exception)

    ' A Nothing argument is accepted silently and every copied field keeps its default.
    If pException IsNot Nothing Then

      ' Keeps the original object, so its type and Data remain reachable after its values are
      ' copied out.
      Me.Exception = pException

      ' Source is overridden here, so this writes pvSource and not the base field.
      Me.Source = pException.Source

      pvMessage = pException.Message

      pvStackTrace = pException.StackTrace

      ' HelpLink is overridden here, so this writes pvHelpLink.
      Me.HelpLink = pException.HelpLink


      ''' The TargetSite puts just the Method, so just use StackTrace for now
      Me.pvTargetSite = pException.TargetSite

      '' Set the InnerException to the original Exception
      Me.pvInnerException = pException.InnerException

    End If


  End Sub

#End Region

End Class
