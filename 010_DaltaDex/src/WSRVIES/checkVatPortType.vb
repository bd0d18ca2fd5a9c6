' Declares a WCF contract for a VAT-checking SOAP service. It offers an exact check and an
' approximate check, each as a blocking call and a Task-returning call over the same request and
' response types.
Option Strict On
Option Explicit On


Namespace WSRVIES
    
    ''' <summary>
    ''' ConfigurationName must match the contract named by an endpoint in configuration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="urn:ec.europa.eu:taxud:vies:services:checkVat", ConfigurationName:="WSRVIES.checkVatPortType")>  _
    Public Interface checkVatPortType
        
        ''' <summary>
        ''' An empty Action sends no SOAPAction value, and a ReplyAction of "*" accepts any reply
        ''' action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVat(ByVal request As WSRVIES.checkVatRequest) As WSRVIES.checkVatResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVatAsync(ByVal request As WSRVIES.checkVatRequest) As System.Threading.Tasks.Task(Of WSRVIES.checkVatResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVatApprox(ByVal request As WSRVIES.checkVatApproxRequest) As WSRVIES.checkVatApproxResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function checkVatApproxAsync(ByVal request As WSRVIES.checkVatApproxRequest) As System.Threading.Tasks.Task(Of WSRVIES.checkVatApproxResponse)
    End Interface
    
End Namespace
