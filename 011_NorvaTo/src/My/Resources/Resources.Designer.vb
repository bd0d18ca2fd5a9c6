Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorvaTo.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public ReadOnly Property _0_items() As String
            Get
                Return ResourceManager.GetString("_0_items", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Boolean() As String
            Get
                Return ResourceManager.GetString("_Boolean", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Decimal() As String
            Get
                Return ResourceManager.GetString("_Decimal", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Enum() As String
            Get
                Return ResourceManager.GetString("_Enum", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Integer() As String
            Get
                Return ResourceManager.GetString("_Integer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Long() As String
            Get
                Return ResourceManager.GetString("_Long", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _Short() As String
            Get
                Return ResourceManager.GetString("_Short", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property _String() As String
            Get
                Return ResourceManager.GetString("_String", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property ByteArray() As String
            Get
                Return ResourceManager.GetString("ByteArray", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Coordinate() As String
            Get
                Return ResourceManager.GetString("Coordinate", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property DataPath() As String
            Get
                Return ResourceManager.GetString("DataPath", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property DateCust() As String
            Get
                Return ResourceManager.GetString("DateCust", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property DateTime() As String
            Get
                Return ResourceManager.GetString("DateTime", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Email() As String
            Get
                Return ResourceManager.GetString("Email", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property ETA() As String
            Get
                Return ResourceManager.GetString("ETA", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Extend_the_service_to_handle_t() As String
            Get
                Return ResourceManager.GetString("Extend_the_service_to_handle_t", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Extend_the_thrift_service_to_h() As String
            Get
                Return ResourceManager.GetString("Extend_the_thrift_service_to_h", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Get_your_company_added_to_the_() As String
            Get
                Return ResourceManager.GetString("Get_your_company_added_to_the_", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Guid() As String
            Get
                Return ResourceManager.GetString("Guid", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property LNString() As String
            Get
                Return ResourceManager.GetString("LNString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property LString() As String
            Get
                Return ResourceManager.GetString("LString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Make_sure_table_0_exists_on_lo() As String
            Get
                Return ResourceManager.GetString("Make_sure_table_0_exists_on_lo", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property MLNString() As String
            Get
                Return ResourceManager.GetString("MLNString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property MLString() As String
            Get
                Return ResourceManager.GetString("MLString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property MNString() As String
            Get
                Return ResourceManager.GetString("MNString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property MString() As String
            Get
                Return ResourceManager.GetString("MString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Not_supported_for_the_requeste() As String
            Get
                Return ResourceManager.GetString("Not_supported_for_the_requeste", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property NString() As String
            Get
                Return ResourceManager.GetString("NString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Password() As String
            Get
                Return ResourceManager.GetString("Password", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Pointer() As String
            Get
                Return ResourceManager.GetString("Pointer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PointerART() As String
            Get
                Return ResourceManager.GetString("PointerART", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PointerARTList() As String
            Get
                Return ResourceManager.GetString("PointerARTList", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PointerARTwCAT() As String
            Get
                Return ResourceManager.GetString("PointerARTwCAT", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PointerREL() As String
            Get
                Return ResourceManager.GetString("PointerREL", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PointerRELList() As String
            Get
                Return ResourceManager.GetString("PointerRELList", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PointerRELwCAT() As String
            Get
                Return ResourceManager.GetString("PointerRELwCAT", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PointerUSR() As String
            Get
                Return ResourceManager.GetString("PointerUSR", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property PredefinedIcon() As String
            Get
                Return ResourceManager.GetString("PredefinedIcon", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Boolean() As String
            Get
                Return ResourceManager.GetString("R_Boolean", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_ByteArray() As String
            Get
                Return ResourceManager.GetString("R_ByteArray", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Coordinate() As String
            Get
                Return ResourceManager.GetString("R_Coordinate", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_DataPath() As String
            Get
                Return ResourceManager.GetString("R_DataPath", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_DateCust() As String
            Get
                Return ResourceManager.GetString("R_DateCust", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_DateTime() As String
            Get
                Return ResourceManager.GetString("R_DateTime", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Decimal() As String
            Get
                Return ResourceManager.GetString("R_Decimal", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_ETA() As String
            Get
                Return ResourceManager.GetString("R_ETA", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Integer() As String
            Get
                Return ResourceManager.GetString("R_Integer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_LNString() As String
            Get
                Return ResourceManager.GetString("R_LNString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Long() As String
            Get
                Return ResourceManager.GetString("R_Long", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_LString() As String
            Get
                Return ResourceManager.GetString("R_LString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_MLNString() As String
            Get
                Return ResourceManager.GetString("R_MLNString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_MLString() As String
            Get
                Return ResourceManager.GetString("R_MLString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_MNString() As String
            Get
                Return ResourceManager.GetString("R_MNString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_MString() As String
            Get
                Return ResourceManager.GetString("R_MString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_NString() As String
            Get
                Return ResourceManager.GetString("R_NString", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Pointer() As String
            Get
                Return ResourceManager.GetString("R_Pointer", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_PointerARTList() As String
            Get
                Return ResourceManager.GetString("R_PointerARTList", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_PointerRELList() As String
            Get
                Return ResourceManager.GetString("R_PointerRELList", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_PointerUSR() As String
            Get
                Return ResourceManager.GetString("R_PointerUSR", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Recipe() As String
            Get
                Return ResourceManager.GetString("R_Recipe", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_Short() As String
            Get
                Return ResourceManager.GetString("R_Short", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_String() As String
            Get
                Return ResourceManager.GetString("R_String", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property R_VOList() As String
            Get
                Return ResourceManager.GetString("R_VOList", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Recipe() As String
            Get
                Return ResourceManager.GetString("Recipe", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Restart_the_thrift_endpoint() As String
            Get
                Return ResourceManager.GetString("Restart_the_thrift_endpoint", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Selectable() As String
            Get
                Return ResourceManager.GetString("Selectable", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Table_0_does_not_exist_on_loca() As String
            Get
                Return ResourceManager.GetString("Table_0_does_not_exist_on_loca", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property There_is_no_thrift_endpoint_av() As String
            Get
                Return ResourceManager.GetString("There_is_no_thrift_endpoint_av", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Thrift_endpoint_is_down_unable() As String
            Get
                Return ResourceManager.GetString("Thrift_endpoint_is_down_unable", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Thrift_is_currently_not_suppor() As String
            Get
                Return ResourceManager.GetString("Thrift_is_currently_not_suppor", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Undefined() As String
            Get
                Return ResourceManager.GetString("Undefined", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property VOList() As String
            Get
                Return ResourceManager.GetString("VOList", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property EtaQty() As String
            Get
                Return ResourceManager.GetString("EtaQty", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property wndChooseIco_Title() As String
            Get
                Return ResourceManager.GetString("wndChooseIco_Title", resourceCulture)
            End Get
        End Property
        
        Public ReadOnly Property Time() As String
            Get
                Return ResourceManager.GetString("Time", resourceCulture)
            End Get
        End Property
    End Module
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.NorvaTo.My.MySettings
            Get
                Return Global.NorvaTo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
