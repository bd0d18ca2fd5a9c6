' Exposes localized strings as shared read-only properties, each fetching one named key. Every
' property goes through the ResourceManager property, which builds the manager on first use and
' reuses it after that. Each lookup also passes the shared culture field. While that field is
' Nothing, the manager uses the current thread's UI culture. Setting Culture redirects every later
' lookup.
Namespace ml_resources
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class UCRadGridViewShoppingCartItems

    ''' <summary>
    ''' Cached manager; stays Nothing until ResourceManager is first read.
    ''' </summary>
    Private Shared resourceMan As Global.System.Resources.ResourceManager

    ''' <summary>
    ''' Nothing means lookups follow the calling thread's CurrentUICulture.
    ''' </summary>
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    ''' <summary>
    ''' Friend constructor keeps code outside the assembly from creating instances.
    ''' </summary>
    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            ' There is no lock here, so two threads racing on first access may each build a
            ' manager. The last assignment wins, and both managers read the same resources.
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                ' The base name must match the embedded resource name in this assembly. Otherwise
                ' GetString throws MissingManifestResourceException.
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaDex.UCRadGridViewShoppingCartItems", GetType(UCRadGridViewShoppingCartItems).Assembly)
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
            ' Because the field is shared, one assignment changes lookups for all callers.
            resourceCulture = value
        End Set
    End Property

    Public Shared ReadOnly Property Article_name() As String
        Get
            ' GetString returns Nothing when the key is absent from every culture it checks.
            Return ResourceManager.GetString("Article_name", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description() As String
        Get
            Return ResourceManager.GetString("Description", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description0() As String
        Get
            Return ResourceManager.GetString("Description0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Discount() As String
        Get
            Return ResourceManager.GetString("Discount", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property On_demand() As String
        Get
            Return ResourceManager.GetString("On_demand", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Purchase0() As String
        Get
            Return ResourceManager.GetString("Purchase0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Qty() As String
        Get
            Return ResourceManager.GetString("Qty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Retail() As String
        Get
            Return ResourceManager.GetString("Retail", resourceCulture)
        End Get
    End Property
End Class
End Namespace
