' Declares a WCF contract with one login-data query, offered as a blocking call and a
' Task-returning call that share request and response types.
Option Strict On
Option Explicit On


Namespace YQService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://WebCatalog.Kito.ec", ConfigurationName:="YQService.ServiceWs")>  _
    Public Interface ServiceWs
        
        ''' <summary>
        ''' Only this blocking form declares a fault contract, so a SOAP fault named Exception
        ''' reaches callers as a typed fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Exception), Action:="", Name:="Exception")>  _
        Function QueryDataLogin(ByVal request As DaltaDex.YQService.QueryDataLogin) As DaltaDex.YQService.QueryDataLoginResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*")>  _
        Function QueryDataLoginAsync(ByVal request As DaltaDex.YQService.QueryDataLogin) As System.Threading.Tasks.Task(Of DaltaDex.YQService.QueryDataLoginResponse)
    End Interface
    
End Namespace
