Namespace ml_resources

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class WINLicense

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaDex.WINLicense", GetType(WINLicense).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Public Shared ReadOnly Property Activate_license() As String
        Get
            Return ResourceManager.GetString("Activate_license", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Generate_request_code() As String
        Get
            Return ResourceManager.GetString("Generate_request_code", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Load_License() As String
        Get
            Return ResourceManager.GetString("Load_License", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Request_Code() As String
        Get
            Return ResourceManager.GetString("Request_Code", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Request_license() As String
        Get
            Return ResourceManager.GetString("Request_license", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property To_request_a_license_send_an_e() As String
        Get
            Return ResourceManager.GetString("To_request_a_license_send_an_e", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VAT_code_Country_Request_code() As String
        Get
            Return ResourceManager.GetString("VAT_code_Country_Request_code", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VAT_code_Country_Request_code0() As String
        Get
            Return ResourceManager.GetString("VAT_code_Country_Request_code0", resourceCulture)
        End Get
    End Property
End Class

End Namespace
