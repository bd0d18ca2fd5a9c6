Option Strict On
Option Explicit On

Namespace WSRVIES

    ''' <summary>
    ''' Request of checkVat: the country code and the VAT number to check.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class checkVatRequest

        ''' <summary>
        ''' Because the contract is not wrapped, this member alone becomes the SOAP body element
        ''' checkVat in the VIES types namespace, and the fields of checkVatRequestBody are written
        ''' inside it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="checkVat", [Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=0)>
        Public Body As WSRVIES.checkVatRequestBody

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types")>
    Partial Public Class checkVatRequestBody

        ''' <summary>
        ''' Order fixes the element sequence of the body: countryCode is written first, vatNumber
        ''' second.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>
        Public countryCode As String

        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>
        Public vatNumber As String
    End Class

    ''' <summary>
    ''' Answer of checkVat: valid tells whether the number is registered.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class checkVatResponse

        ''' <summary>
        ''' This mirrors the request: the unwrapped answer's single body element, checkVatResponse,
        ''' is read into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="checkVatResponse", [Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=0)>
        Public Body As WSRVIES.checkVatResponseBody

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types")>
    Partial Public Class checkVatResponseBody

        ''' <summary>
        ''' valid carries Order 3, so the serializer expects it after any members of lower Order in
        ''' this data contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>
        Public valid As Boolean
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class checkVatApproxRequest

        ''' <summary>
        ''' checkVatApprox reuses checkVatRequestBody, so its body element checkVatApprox carries
        ''' the same countryCode and vatNumber.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="checkVatApprox", [Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=0)>
        Public Body As WSRVIES.checkVatRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class checkVatApproxResponse

        ''' <summary>
        ''' The approximate answer is read into the same checkVatResponseBody type as checkVat's, so
        ''' only valid is taken from it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="checkVatApproxResponse", [Namespace]:="urn:ec.europa.eu:taxud:vies:services:checkVat:types", Order:=0)>
        Public Body As WSRVIES.checkVatResponseBody
    End Class

    ''' <summary>
    ''' Client of the EU VIES VAT check; New() takes the endpoint "WSRVIES.checkVatPortType" of the
    ''' program's config file.
    ''' </summary>
    Partial Public Class checkVatPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of WSRVIES.checkVatPortType)
        Implements WSRVIES.checkVatPortType

        ''' <summary>
        ''' The parameterless base constructor takes the contract's endpoint from configuration. It
        ''' throws InvalidOperationException when no matching endpoint, or more than one, is
        ''' configured.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Each operation passes the request to the channel that ClientBase creates on first use.
        ''' Transport failures and SOAP faults from the service come back to the caller as
        ''' exceptions.
        ''' </summary>
        Public Function checkVat(ByVal request As WSRVIES.checkVatRequest) As WSRVIES.checkVatResponse Implements WSRVIES.checkVatPortType.checkVat
            Return MyBase.Channel.checkVat(request)
        End Function

        ''' <summary>
        ''' The task comes from the channel unawaited, so any fault surfaces when the caller awaits
        ''' it.
        ''' </summary>
        Public Function checkVatAsync(ByVal request As WSRVIES.checkVatRequest) As System.Threading.Tasks.Task(Of WSRVIES.checkVatResponse) Implements WSRVIES.checkVatPortType.checkVatAsync
            Return MyBase.Channel.checkVatAsync(request)
        End Function

        ''' <summary>
        ''' This does the same forwarding as checkVat, for the approximate check.
        ''' </summary>
        Public Function checkVatApprox(ByVal request As WSRVIES.checkVatApproxRequest) As WSRVIES.checkVatApproxResponse Implements WSRVIES.checkVatPortType.checkVatApprox
            Return MyBase.Channel.checkVatApprox(request)
        End Function

        Public Function checkVatApproxAsync(ByVal request As WSRVIES.checkVatApproxRequest) As System.Threading.Tasks.Task(Of WSRVIES.checkVatApproxResponse) Implements WSRVIES.checkVatPortType.checkVatApproxAsync
            Return MyBase.Channel.checkVatApproxAsync(request)
        End Function
    End Class

End Namespace
