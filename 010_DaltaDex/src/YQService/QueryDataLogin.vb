Option Strict On
Option Explicit On

Namespace YQService

    ''' <summary>
    ''' Request message of ServiceWs.QueryDataLogin: the body holds the request string, the login
    ''' and the MD5 of request and secret key.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class QueryDataLogin

        ''' <summary>
        ''' IsWrapped False makes QueryDataLogin the single SOAP body element, in the service's
        ''' namespace, with request, login and hmac written inside it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="QueryDataLogin", [Namespace]:="http://WebCatalog.Kito.ec", Order:=0)>
        Public Body As DaltaDex.YQService.QueryDataLoginBody

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Body As DaltaDex.YQService.QueryDataLoginBody)
            MyBase.New()
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="")>
    Partial Public Class QueryDataLoginBody

        ''' <summary>
        ''' The empty data contract namespace puts these three fields in no XML namespace, unlike
        ''' their wrapping element. EmitDefaultValue False leaves a field that is Nothing out of the
        ''' message instead of sending it as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public request As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>
        Public login As String

        ''' <summary>
        ''' hmac is only carried here; nothing in this class computes or checks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>
        Public hmac As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Values are stored unchecked, so a Nothing argument later drops that element from the
        ''' request.
        ''' </summary>
        Public Sub New(ByVal request As String, ByVal login As String, ByVal hmac As String)
            MyBase.New()
            Me.request = request
            Me.login = login
            Me.hmac = hmac
        End Sub
    End Class

    ''' <summary>
    ''' Response message of ServiceWs.QueryDataLogin: Body.return holds the answer as XML text
    ''' (read as TResponseType).
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Partial Public Class QueryDataLoginResponse

        ''' <summary>
        ''' The answer's single body element, QueryDataLoginResponse, sits in the same namespace as
        ''' the request and is read into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="QueryDataLoginResponse", [Namespace]:="http://WebCatalog.Kito.ec", Order:=0)>
        Public Body As DaltaDex.YQService.QueryDataLoginResponseBody

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Body As DaltaDex.YQService.QueryDataLoginResponseBody)
            MyBase.New()
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="")>
    Partial Public Class QueryDataLoginResponseBody

        ''' <summary>
        ''' return is a keyword, hence the brackets. If the answer lacks this element, the field
        ''' stays Nothing, so a caller must check it before parsing the text as XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>
        Public [return] As String

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal [return] As String)
            MyBase.New()
            Me.return = [return]
        End Sub
    End Class

End Namespace
