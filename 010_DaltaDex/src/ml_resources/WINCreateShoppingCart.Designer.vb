Namespace ml_resources


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class WINCreateShoppingCart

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaDex.WINCreateShoppingCart", GetType(WINCreateShoppingCart).Assembly)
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

    Public Shared ReadOnly Property _Add() As String
        Get
            Return ResourceManager.GetString("_Add", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Cancel1() As String
        Get
            Return ResourceManager.GetString("Cancel1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Create_shopping_cart() As String
        Get
            Return ResourceManager.GetString("Create_shopping_cart", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Enter_shopping_cart_name0() As String
        Get
            Return ResourceManager.GetString("Enter_shopping_cart_name0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Name1() As String
        Get
            Return ResourceManager.GetString("Name1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Set_as_active_shopping_cart() As String
        Get
            Return ResourceManager.GetString("Set_as_active_shopping_cart", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Set_as_active_shopping_cart0() As String
        Get
            Return ResourceManager.GetString("Set_as_active_shopping_cart0", resourceCulture)
        End Get
    End Property
End Class

End Namespace
