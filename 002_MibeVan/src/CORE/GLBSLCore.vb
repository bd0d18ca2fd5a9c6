' Holds the per-domain context that derived core classes build on: a domain id, the domain record
' looked up for it, the data path taken from that record, a client id, a customer mode and value,
' a processing mode and a Thrift endpoint collection. Setting DomainUid does the real work. It
' fetches the domain record through BGLBDomai in the way chosen by BGLBSetting.Mode and copies the
' record's data path into DataPath. The public constructors assign their arguments and then call
' the overridable Constructor, which fills in defaults. In CORPORATE mode the lookup reads
' CustomerModeCd and CustomerValue, so those must be set before DomainUid.
Imports System.Threading.Thread
Imports System.IO
Imports WellaVan
Imports WellaVan.TYPES
Imports WellaVan.ENUMS
Imports WellaVan.EXTENSIONS

Namespace CORE
    Public MustInherit Class GLBSLCore
        Inherits GLBCore
        Implements IDisposable

        ''' <summary>
        ''' Raw client identifier, only stored and returned here; it is set by the constructors that
        ''' take pClientId.
        ''' </summary>
        Private pvClientId() As Byte

        Private pvDomainUid As String = String.Empty

        Private pvDataPath As String = String.Empty

        ''' <summary>
        ''' Domain record filled by the DomainUid setter; Constructor replaces Nothing with an empty
        ''' record.
        ''' </summary>
        Private pvTGLBDomai As GLBDomai = Nothing

        Private pvCustomerModeCd As String

        Private pvCustomerValue As String

        Private pvProcessingMode As GLBProcessingModeEnum

        Private pvThriftEndpointColl As GLBThriftEndpointCollType

        ''' <summary>
        ''' Domain code
        ''' </summary>
        ''' <value>DomainUid Code</value>
        ''' <returns>Domain Code</returns>
        ''' <remarks></remarks>
        Protected Property DomainUid() As String
            Get
                Return pvDomainUid
            End Get
            Set(ByVal Value As String)
                Dim lReturncode As Int16 = 0
                ' lPosition marks the last step reached and is written to the event log if a step
                ' throws, so the log shows where the lookup failed.
                Dim lPosition As String = "?.?"
                Dim lException As New WellaVan.GLBExceptionBase

                Try
                    lPosition = "1.0"
                    pvDomainUid = Value
                    lPosition = "1.1"
                    lPosition = "1.2"
                    ' Selects the lookup by the configured mode. COMPANY and MACHINE do the same
                    ' work, each starting from a fresh empty record. If Mode matches none of the
                    ' cases, no lookup runs and lReturncode stays 0.
                    Select Case MibeVan.BASE.BGLBSetting.Mode
                        Case "COMPANY"
                            lPosition = "2.0"
                            TGLBDomai = New GLBDomai
                            lPosition = "2.1"
                            lReturncode = MibeVan.BASE.BGLBDomai.GetGLBDomai(pvDomainUid, TGLBDomai, lException)
                        Case "CORPORATE"
                            lPosition = "3.0"
                            ' The CORPORATE lookup is also keyed by CustomerModeCd and
                            ' CustomerValue, so these must be assigned before DomainUid, as the
                            ' five-argument constructor does. No new record is created first, so
                            ' the call works on whatever TGLBDomai holds.
                            lReturncode = MibeVan.BASE.BGLBDomai.GetGLBDomaiCorporate(pvDomainUid, CustomerModeCd, CustomerValue, TGLBDomai, lException)
                        Case "MACHINE"
                            lPosition = "4.0"
                            TGLBDomai = New GLBDomai
                            lPosition = "4.1"
                            lReturncode = MibeVan.BASE.BGLBDomai.GetGLBDomai(pvDomainUid, TGLBDomai, lException)
                    End Select
                    ' Only a zero return code copies the record's data path; on any other code
                    ' DataPath keeps its previous value, which is empty for a new object.
                    If lReturncode = 0 Then
                        lPosition = "4.0"
                        DataPath = TGLBDomai.fldDomainPathData
                    End If
                Catch ex As Exception
                    ' Any failure in the lookup or the copy is logged with the reached position
                    ' under event id 1008 and rethrown wrapped, so a constructor that sets
                    ' DomainUid fails with it.
                    EventLog.WriteEntry("LyGBL00B", ex.Message & " lPosition = " & lPosition, EventLogEntryType.Error, 1008)
                    Throw New Exception("Could not find DataPath", ex)
                End Try

            End Set
        End Property

        Protected Property TGLBDomai() As GLBDomai
            Get
                Return pvTGLBDomai
            End Get
            Set(ByVal Value As GLBDomai)
                pvTGLBDomai = Value
            End Set
        End Property

        Protected Property DataPath() As String
            Get
                Return pvDataPath
            End Get
            Set(ByVal Value As String)
                pvDataPath = Value
            End Set
        End Property

        Property ClientId() As Byte()
            Get
                Return pvClientId
            End Get
            Set(ByVal Value() As Byte)
                pvClientId = Value
            End Set
        End Property

        ''' <summary>
        ''' Represents the code or name of the Domain used for that access Active Directory, Mail Server or whatever
        ''' </summary>
        ''' <value>User codeor name in that moment</value>
        ''' <returns>User code or name in that moment</returns>
        ''' <remarks></remarks>
        Public Property CustomerModeCd() As String
            Get
                Return pvCustomerModeCd
            End Get
            Set(ByVal Value As String)
                pvCustomerModeCd = Value
            End Set
        End Property
        ''' <summary>
        ''' The value of the code used in the Clase(Active Directory, Mail Server or Whatever)
        ''' </summary>
        ''' <value>The value of the code used in the Clase(Active Directory, Mail Server or Whatever)</value>
        ''' <returns>The value of the code used in the Clase(Active Directory, Mail Server or Whatever)</returns>
        ''' <remarks></remarks>
        Public Property CustomerValue() As String
            Get
                Return pvCustomerValue
            End Get
            Set(ByVal Value As String)
                pvCustomerValue = Value
            End Set
        End Property

        Property ProcessingMode() As GLBProcessingModeEnum
            Get
                Return pvProcessingMode
            End Get
            Set(ByVal Value As GLBProcessingModeEnum)
                pvProcessingMode = Value
            End Set
        End Property
        Public Property ThriftEndpointColl() As GLBThriftEndpointCollType
            Get
                Return pvThriftEndpointColl
            End Get
            Set(ByVal Value As GLBThriftEndpointCollType)
                pvThriftEndpointColl = Value
            End Set
        End Property

        ''' <summary>
        ''' Parameterless constructor for derived classes; it runs no domain lookup and does not
        ''' call Constructor.
        ''' </summary>
        Protected Sub New()

        End Sub

        ''' <summary>
        ''' Assigns DomainUid first, so the domain lookup runs before Constructor; ClientId and the
        ''' customer fields stay unset.
        ''' </summary>
        Public Sub New(ByVal pDomainUid As String, ByRef pexception As WellaVan.GLBExceptionBase)
            DomainUid = pDomainUid
            Constructor(pexception)
        End Sub

        <Obsolete("Use the newer version of the New function that includes the pCustomerCode and pCustomerValue. Regenerate the code to add these automatically")>
        Public Sub New(ByVal pClientId() As Byte, ByVal pDomainUid As String, ByRef pexception As WellaVan.GLBExceptionBase)
            ClientId = pClientId
            DomainUid = pDomainUid
            Constructor(pexception)
        End Sub

        ''' <summary>
        ''' Customer mode and value are assigned before DomainUid because the CORPORATE lookup in
        ''' its setter reads them.
        ''' </summary>
        Public Sub New(ByVal pCustomerModeCd As String, ByVal pCustomerValue As String, ByVal pClientId() As Byte, ByVal pDomainUid As String, ByRef pexception As WellaVan.GLBExceptionBase)
            CustomerModeCd = pCustomerModeCd
            CustomerValue = pCustomerValue
            ClientId = pClientId
            DomainUid = pDomainUid
            Constructor(pexception)
        End Sub

        ''' <summary>
        ''' Gives TGLBDomai an empty record when the DomainUid setter found none, and a new empty
        ''' ThriftEndpointColl. An override that does not call this leaves them unchanged.
        ''' </summary>
        Protected Overridable Sub Constructor(ByRef pException As WellaVan.GLBExceptionBase)

            Dim lerrorCollBase As WellaVan.GLBExceptionBase = Nothing

            If TGLBDomai Is Nothing Then TGLBDomai = New WellaVan.GLBDomai
            ThriftEndpointColl = New WellaVan.TYPES.GLBThriftEndpointCollType
        End Sub

        ''' <summary>
        ''' Overridable so derived classes can release their own resources; the base body does no
        ''' cleanup.
        ''' </summary>
        Public Overridable Sub Dispose() Implements IDisposable.Dispose

            Dim lerrorCollBase As WellaVan.GLBExceptionBase = Nothing
        End Sub

    End Class

End Namespace
