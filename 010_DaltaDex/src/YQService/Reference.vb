' Holds a client proxy for a remote service contract and observable collection types for data
' binding. The proxy packs three strings into a request message and sends it through the channel
' its ClientBase owns. The synchronous form returns only the reply's string, while the async form
' returns the whole response message. The collection classes wrap attribute, row and feature items
' so bound views see adds and removes.
Namespace YQService

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class ServiceWsClient
    Inherits System.ServiceModel.ClientBase(Of DaltaDex.YQService.ServiceWs)
    Implements DaltaDex.YQService.ServiceWs
    
    ''' <summary>
    ''' Each constructor passes its arguments straight to ClientBase, which picks the endpoint,
    ''' binding and address from them or from the application's configuration.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function QueryDataLogin(ByVal request As DaltaDex.YQService.QueryDataLogin) As DaltaDex.YQService.QueryDataLoginResponse Implements DaltaDex.YQService.ServiceWs.QueryDataLogin
        ' The channel is created by ClientBase and shared by every call made through this client
        ' instance.
        Return MyBase.Channel.QueryDataLogin(request)
    End Function
    
    ''' <summary>
    ''' Builds a message with a fresh body holding the request, login and hmac strings, sends it,
    ''' and returns only the body's return field.
    ''' </summary>
    Public Function QueryDataLogin(ByVal request As String, ByVal login As String, ByVal hmac As String) As String
        Dim inValue As DaltaDex.YQService.QueryDataLogin = New DaltaDex.YQService.QueryDataLogin()
        inValue.Body = New DaltaDex.YQService.QueryDataLoginBody()
        inValue.Body.request = request
        inValue.Body.login = login
        inValue.Body.hmac = hmac
        ' Calling through the contract interface sends the message through the message-typed
        ' implementation above, so both forms share one send path.
        Dim retVal As DaltaDex.YQService.QueryDataLoginResponse = CType(Me,DaltaDex.YQService.ServiceWs).QueryDataLogin(inValue)
        Return retVal.Body.[return]
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function QueryDataLoginAsync(ByVal request As DaltaDex.YQService.QueryDataLogin) As System.Threading.Tasks.Task(Of DaltaDex.YQService.QueryDataLoginResponse) Implements DaltaDex.YQService.ServiceWs.QueryDataLoginAsync
        Return MyBase.Channel.QueryDataLoginAsync(request)
    End Function
    
    ''' <summary>
    ''' Packs the body the same way as the synchronous form but does not unwrap it, so the caller
    ''' reads Body.return from the finished task's result.
    ''' </summary>
    Public Function QueryDataLoginAsync(ByVal request As String, ByVal login As String, ByVal hmac As String) As System.Threading.Tasks.Task(Of DaltaDex.YQService.QueryDataLoginResponse)
        Dim inValue As DaltaDex.YQService.QueryDataLogin = New DaltaDex.YQService.QueryDataLogin()
        inValue.Body = New DaltaDex.YQService.QueryDataLoginBody()
        inValue.Body.request = request
        inValue.Body.login = login
        inValue.Body.hmac = hmac
        Return CType(Me,DaltaDex.YQService.ServiceWs).QueryDataLoginAsync(inValue)
    End Function
End Class

''' <summary>
''' TAttributeCollObsType erbt von Observable Collection von TAttributeType. Es wurde zu Zwecksbindings an diverse GUI-Elemente programmiert. 
''' </summary>
Public Class TAttributeCollObsType
    Inherits ObjectModel.ObservableCollection(Of TAttributeType)
    
    Public Sub New()
        MyBase.New()
    End Sub  
    ''' <summary>
    ''' Konstruktor mit einem Parameter
    ''' </summary>
    Public Sub New(ByVal pTAttributeList As Generic.List(Of TAttributeType))
        ' The list's items are copied into the collection, so later changes to the list are not
        ' seen here.
        MyBase.New(pTAttributeList)
    End Sub
        
End Class

''' <summary>
''' Adds a Count that raises its own change notice on every collection change.
''' </summary>
Public Class TRowCollObsType
    Inherits ObjectModel.ObservableCollection(Of TRowType)
    
    ''' <summary>
    ''' Anzahl Artikel
    ''' </summary>
    Public Shadows ReadOnly Property Count() As Integer
        Get
            ' Returns the same value as the base Count, but this member hides the base property
            ' for code typed as this class.
            Return Items.Count
        End Get
    End Property
    
    Public Sub New()
        MyBase.New()         
    End Sub
            
    Public Sub New(ByVal TRowIEnumerable As IEnumerable(Of TRowType))
        MyBase.New(TRowIEnumerable)         
    End Sub
                
    Public Sub New(ByVal TRowList As Generic.List(Of TRowType))
        MyBase.New(TRowList)         
    End Sub
                                                                                                    
    Private Sub TRowCollObsType_CollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs) Handles MyBase.CollectionChanged
        ' Runs for any change, including replace and move where the count stays the same; adding
        ' one row to three gives 4 and a Count notice.
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Count"))
    End Sub
    
End Class

''' <summary>
''' The XML root element name makes XmlSerializer write this collection as a features element.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlRootAttribute(ElementName:="features")>  _
Public Class TFeatureCollObsType
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TFeatureType)
    
    Public Sub New()
        MyBase.New()
    End Sub        
    ''' <summary>
    ''' Initialisierung mit Parameter pTFeatureList von Typ List(Of TFeatureType)
    ''' </summary>
    Public Sub New(ByVal pTFeatureList As Generic.List(Of TFeatureType))
        ' Copies the given list's items into the new collection; the list itself is not kept.
        MyBase.New(pTFeatureList)
    End Sub        
End Class

End Namespace
