Namespace ml_resources

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class WINSelectShoppingCart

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaDex.WINSelectShoppingCart", GetType(WINSelectShoppingCart).Assembly)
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

    Public Shared ReadOnly Property _New() As String
        Get
            Return ResourceManager.GetString("_New", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Activate_shopping_cart() As String
        Get
            Return ResourceManager.GetString("Activate_shopping_cart", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Activate_shopping_cart_to_add_() As String
        Get
            Return ResourceManager.GetString("Activate_shopping_cart_to_add_", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Cancel() As String
        Get
            Return ResourceManager.GetString("Cancel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Enter_shopping_cart_name() As String
        Get
            Return ResourceManager.GetString("Enter_shopping_cart_name", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Existing() As String
        Get
            Return ResourceManager.GetString("Existing", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OK() As String
        Get
            Return ResourceManager.GetString("OK", resourceCulture)
        End Get
    End Property
End Class
End Namespace
