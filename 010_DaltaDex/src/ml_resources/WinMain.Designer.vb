Namespace ml_resources
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class WINMain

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaDex.WINMain", GetType(WINMain).Assembly)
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

    Public Shared ReadOnly Property _From() As String
        Get
            Return ResourceManager.GetString("_From", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property _Order() As String
        Get
            Return ResourceManager.GetString("_Order", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Active_shopping_cart() As String
        Get
            Return ResourceManager.GetString("Active_shopping_cart", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Addition() As String
        Get
            Return ResourceManager.GetString("Addition", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Address() As String
        Get
            Return ResourceManager.GetString("Address", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property All() As String
        Get
            Return ResourceManager.GetString("All", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Apply() As String
        Get
            Return ResourceManager.GetString("Apply", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Article_code() As String
        Get
            Return ResourceManager.GetString("Article_code", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Article_on_demand() As String
        Get
            Return ResourceManager.GetString("Article_on_demand", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Back() As String
        Get
            Return ResourceManager.GetString("Back", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Brand() As String
        Get
            Return ResourceManager.GetString("Brand", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Comment() As String
        Get
            Return ResourceManager.GetString("Comment", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Country() As String
        Get
            Return ResourceManager.GetString("Country", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Create_order() As String
        Get
            Return ResourceManager.GetString("Create_order", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Delivery_address() As String
        Get
            Return ResourceManager.GetString("Delivery_address", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Document_s() As String
        Get
            Return ResourceManager.GetString("Document_s", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Documents() As String
        Get
            Return ResourceManager.GetString("Documents", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Documents_from() As String
        Get
            Return ResourceManager.GetString("Documents_from", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Download() As String
        Get
            Return ResourceManager.GetString("Download", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Download_price_list() As String
        Get
            Return ResourceManager.GetString("Download_price_list", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Download0() As String
        Get
            Return ResourceManager.GetString("Download0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filters() As String
        Get
            Return ResourceManager.GetString("Filters", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Find_article_by_article_name() As String
        Get
            Return ResourceManager.GetString("Find_article_by_article_name", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Find_articles_by_model() As String
        Get
            Return ResourceManager.GetString("Find_articles_by_model", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Find_articles_by_VIN_or_licens() As String
        Get
            Return ResourceManager.GetString("Find_articles_by_VIN_or_licens", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Home() As String
        Get
            Return ResourceManager.GetString("Home", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Images() As String
        Get
            Return ResourceManager.GetString("Images", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Invoices() As String
        Get
            Return ResourceManager.GetString("Invoices", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Last() As String
        Get
            Return ResourceManager.GetString("Last", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Main_window() As String
        Get
            Return ResourceManager.GetString("Main_window", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Message() As String
        Get
            Return ResourceManager.GetString("Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Messages() As String
        Get
            Return ResourceManager.GetString("Messages", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Messages_from() As String
        Get
            Return ResourceManager.GetString("Messages_from", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Model() As String
        Get
            Return ResourceManager.GetString("Model", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Model0() As String
        Get
            Return ResourceManager.GetString("Model0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Name() As String
        Get
            Return ResourceManager.GetString("Name", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Name_contains() As String
        Get
            Return ResourceManager.GetString("Name_contains", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property New_shopping_cart() As String
        Get
            Return ResourceManager.GetString("New_shopping_cart", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Number() As String
        Get
            Return ResourceManager.GetString("Number", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property on_demand() As String
        Get
            Return ResourceManager.GetString("on_demand", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Order_information() As String
        Get
            Return ResourceManager.GetString("Order_information", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Order_lines() As String
        Get
            Return ResourceManager.GetString("Order_lines", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Order_reference() As String
        Get
            Return ResourceManager.GetString("Order_reference", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Orders() As String
        Get
            Return ResourceManager.GetString("Orders", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Other() As String
        Get
            Return ResourceManager.GetString("Other", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Postal_code() As String
        Get
            Return ResourceManager.GetString("Postal_code", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Preferred_delivery_date() As String
        Get
            Return ResourceManager.GetString("Preferred_delivery_date", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Prepare_order() As String
        Get
            Return ResourceManager.GetString("Prepare_order", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Price() As String
        Get
            Return ResourceManager.GetString("Price", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Price_lists() As String
        Get
            Return ResourceManager.GetString("Price_lists", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Price_lists0() As String
        Get
            Return ResourceManager.GetString("Price_lists0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Price_updates() As String
        Get
            Return ResourceManager.GetString("Price_updates", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Program_info() As String
        Get
            Return ResourceManager.GetString("Program_info", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Purch() As String
        Get
            Return ResourceManager.GetString("Purch", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Purch0() As String
        Get
            Return ResourceManager.GetString("Purch0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Purch1() As String
        Get
            Return ResourceManager.GetString("Purch1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Purchase() As String
        Get
            Return ResourceManager.GetString("Purchase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Reference() As String
        Get
            Return ResourceManager.GetString("Reference", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Save_to() As String
        Get
            Return ResourceManager.GetString("Save_to", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Search() As String
        Get
            Return ResourceManager.GetString("Search", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Select_brand() As String
        Get
            Return ResourceManager.GetString("Select_brand", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Select_or_create_a_shopping_ca() As String
        Get
            Return ResourceManager.GetString("Select_or_create_a_shopping_ca", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Shopping_carts() As String
        Get
            Return ResourceManager.GetString("Shopping_carts", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Street_name() As String
        Get
            Return ResourceManager.GetString("Street_name", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Title_contains() As String
        Get
            Return ResourceManager.GetString("Title_contains", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Total() As String
        Get
            Return ResourceManager.GetString("Total", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Total_purchase() As String
        Get
            Return ResourceManager.GetString("Total_purchase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Type() As String
        Get
            Return ResourceManager.GetString("Type", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Use_different_address() As String
        Get
            Return ResourceManager.GetString("Use_different_address", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Village() As String
        Get
            Return ResourceManager.GetString("Village", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VIN_or_license_plate() As String
        Get
            Return ResourceManager.GetString("VIN_or_license_plate", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property You_have_no_active_shopping_ca() As String
        Get
            Return ResourceManager.GetString("You_have_no_active_shopping_ca", resourceCulture)
        End Get
    End Property
End Class
End Namespace
