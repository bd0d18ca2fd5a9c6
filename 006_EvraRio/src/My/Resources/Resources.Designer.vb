Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Une classe de ressource fortement typée destinée, entre autres, à la consultation des chaînes localisées.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Retourne l'instance ResourceManager mise en cache utilisée par cette classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EvraRio.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Remplace la propriété CurrentUICulture du thread actuel pour toutes
        '''  les recherches de ressources à l'aide de cette classe de ressource fortement typée.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Claim period.
        '''</summary>
        Friend ReadOnly Property _00_Claim_period() As String
            Get
                Return ResourceManager.GetString("_00_Claim_period", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _00_dll_name() As String
            Get
                Return ResourceManager.GetString("_00_dll_name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification scheme id.
        '''</summary>
        Friend ReadOnly Property _00_Identification_scheme_id() As String
            Get
                Return ResourceManager.GetString("_00_Identification_scheme_id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Label type.
        '''</summary>
        Friend ReadOnly Property _00_Label_type() As String
            Get
                Return ResourceManager.GetString("_00_Label_type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Reporting.
        '''</summary>
        Friend ReadOnly Property _00_Reporting() As String
            Get
                Return ResourceManager.GetString("_00_Reporting", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Account.
        '''</summary>
        Friend ReadOnly Property _01_Account() As String
            Get
                Return ResourceManager.GetString("_01_Account", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification value.
        '''</summary>
        Friend ReadOnly Property _01_Identification_value() As String
            Get
                Return ResourceManager.GetString("_01_Identification_value", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 1.
        '''</summary>
        Friend ReadOnly Property _01_Report_1() As String
            Get
                Return ResourceManager.GetString("_01_Report_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Retour email to.
        '''</summary>
        Friend ReadOnly Property _01_Retour_email_to() As String
            Get
                Return ResourceManager.GetString("_01_Retour_email_to", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à User name.
        '''</summary>
        Friend ReadOnly Property _01_user_name() As String
            Get
                Return ResourceManager.GetString("_01_user_name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Endpoint scheme id.
        '''</summary>
        Friend ReadOnly Property _02_Endpoint_scheme_id() As String
            Get
                Return ResourceManager.GetString("_02_Endpoint_scheme_id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Password.
        '''</summary>
        Friend ReadOnly Property _02_Password() As String
            Get
                Return ResourceManager.GetString("_02_Password", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 2.
        '''</summary>
        Friend ReadOnly Property _02_Report_2() As String
            Get
                Return ResourceManager.GetString("_02_Report_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Transport conditions.
        '''</summary>
        Friend ReadOnly Property _02_Transport_conditions() As String
            Get
                Return ResourceManager.GetString("_02_Transport_conditions", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Endpoint stock.
        '''</summary>
        Friend ReadOnly Property _03_endpoint_stock() As String
            Get
                Return ResourceManager.GetString("_03_endpoint_stock", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Endpoint value.
        '''</summary>
        Friend ReadOnly Property _03_Endpoint_value() As String
            Get
                Return ResourceManager.GetString("_03_Endpoint_value", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 3.
        '''</summary>
        Friend ReadOnly Property _03_Report_3() As String
            Get
                Return ResourceManager.GetString("_03_Report_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à User Id.
        '''</summary>
        Friend ReadOnly Property _03_UserId() As String
            Get
                Return ResourceManager.GetString("_03_UserId", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Endpoint auth.
        '''</summary>
        Friend ReadOnly Property _04_endpoint_auth() As String
            Get
                Return ResourceManager.GetString("_04_endpoint_auth", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 4.
        '''</summary>
        Friend ReadOnly Property _04_Report_4() As String
            Get
                Return ResourceManager.GetString("_04_Report_4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Server host.
        '''</summary>
        Friend ReadOnly Property _04_Server_host() As String
            Get
                Return ResourceManager.GetString("_04_Server_host", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 5.
        '''</summary>
        Friend ReadOnly Property _05_Report_5() As String
            Get
                Return ResourceManager.GetString("_05_Report_5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Server port.
        '''</summary>
        Friend ReadOnly Property _05_Server_port() As String
            Get
                Return ResourceManager.GetString("_05_Server_port", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Supported brands.
        '''</summary>
        Friend ReadOnly Property _05_supported_brands() As String
            Get
                Return ResourceManager.GetString("_05_supported_brands", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Server path.
        '''</summary>
        Friend ReadOnly Property _06_Server_path() As String
            Get
                Return ResourceManager.GetString("_06_Server_path", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à API Key.
        '''</summary>
        Friend ReadOnly Property _07_API_Key() As String
            Get
                Return ResourceManager.GetString("_07_API_Key", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Client code.
        '''</summary>
        Friend ReadOnly Property _08_Client_code() As String
            Get
                Return ResourceManager.GetString("_08_Client_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Agency code.
        '''</summary>
        Friend ReadOnly Property _09_Agency_code() As String
            Get
                Return ResourceManager.GetString("_09_Agency_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Address line 1 is used.
        '''</summary>
        Friend ReadOnly Property _1_2_3_Address_line_1_is_defau() As String
            Get
                Return ResourceManager.GetString("_1_2_3_Address_line_1_is_defau", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à 1=by email     /     2=manual input     /     3=FT link.
        '''</summary>
        Friend ReadOnly Property _1_by_email_2_manual_input_3_FT() As String
            Get
                Return ResourceManager.GetString("_1_by_email_2_manual_input_3_FT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à 1=Article   /  2=Description  /  3= Code.
        '''</summary>
        Friend ReadOnly Property _1_or_2_or_3_Article_Descriptio() As String
            Get
                Return ResourceManager.GetString("_1_or_2_or_3_Article_Descriptio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extra parameter 1.
        '''</summary>
        Friend ReadOnly Property _10_Extra_parameter_1() As String
            Get
                Return ResourceManager.GetString("_10_Extra_parameter_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Tour code.
        '''</summary>
        Friend ReadOnly Property _10_Tour_code() As String
            Get
                Return ResourceManager.GetString("_10_Tour_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Document path.
        '''</summary>
        Friend ReadOnly Property _11_Document_path() As String
            Get
                Return ResourceManager.GetString("_11_Document_path", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extra parameter 2.
        '''</summary>
        Friend ReadOnly Property _11_Extra_parameter_2() As String
            Get
                Return ResourceManager.GetString("_11_Extra_parameter_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extra parameter 3.
        '''</summary>
        Friend ReadOnly Property _12_Extra_parameter_3() As String
            Get
                Return ResourceManager.GetString("_12_Extra_parameter_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extra parameter 4.
        '''</summary>
        Friend ReadOnly Property _13_Extra_parameter_4() As String
            Get
                Return ResourceManager.GetString("_13_Extra_parameter_4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extra parameter 5.
        '''</summary>
        Friend ReadOnly Property _14_Extra_parameter_5() As String
            Get
                Return ResourceManager.GetString("_14_Extra_parameter_5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Order.
        '''</summary>
        Friend ReadOnly Property _Order() As String
            Get
                Return ResourceManager.GetString("_Order", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Account.
        '''</summary>
        Friend ReadOnly Property Account() As String
            Get
                Return ResourceManager.GetString("Account", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The account has been blocked please contact the transport planning.
        '''</summary>
        Friend ReadOnly Property Account_blocked() As String
            Get
                Return ResourceManager.GetString("Account_blocked", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à & & & & The account has not been activated & & & &.
        '''</summary>
        Friend ReadOnly Property Account_not_activated() As String
            Get
                Return ResourceManager.GetString("Account_not_activated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Add the delivery note number to the parcel label. This is an additional number which does not replace the master number of the authorisation..
        '''</summary>
        Friend ReadOnly Property Add_delivery_note_to_parcel() As String
            Get
                Return ResourceManager.GetString("Add_delivery_note_to_parcel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Add the endpoint URI to &apos;Network - Proxy settings - Bypass Proxy for&apos;.
        '''</summary>
        Friend ReadOnly Property Add_the_endpoint_URI_to_the_re() As String
            Get
                Return ResourceManager.GetString("Add_the_endpoint_URI_to_the_re", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Address line to be used for location search. 1=Address line 1   /   2=Address line 2  /  3= Address line 3 / 4= Address line 4.
        '''</summary>
        Friend ReadOnly Property Address_line_to_be_used_for_lo() As String
            Get
                Return ResourceManager.GetString("Address_line_to_be_used_for_lo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Agency Code.
        '''</summary>
        Friend ReadOnly Property AgencyCode() As String
            Get
                Return ResourceManager.GetString("AgencyCode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à An account was already created for this email address / You should be receiving an email with the activation link.
        '''</summary>
        Friend ReadOnly Property An_account_was_already_created() As String
            Get
                Return ResourceManager.GetString("An_account_was_already_created", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à An error was returned when calling the UBL web service.
        '''</summary>
        Friend ReadOnly Property An_error_returned_when_calling() As String
            Get
                Return ResourceManager.GetString("An_error_returned_when_calling", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à API-Key.
        '''</summary>
        Friend ReadOnly Property APIKey() As String
            Get
                Return ResourceManager.GetString("APIKey", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à App settings.
        '''</summary>
        Friend ReadOnly Property App_settings() As String
            Get
                Return ResourceManager.GetString("App_settings", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à AppSettings.
        '''</summary>
        Friend ReadOnly Property AppSettings() As String
            Get
                Return ResourceManager.GetString("AppSettings", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Article Description Code.
        '''</summary>
        Friend ReadOnly Property Article_Description_Code() As String
            Get
                Return ResourceManager.GetString("Article_Description_Code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Backorder info on invoice.
        '''</summary>
        Friend ReadOnly Property Backorder_info_on_invoice() As String
            Get
                Return ResourceManager.GetString("Backorder_info_on_invoice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Batch image.
        '''</summary>
        Friend ReadOnly Property Batch_image() As String
            Get
                Return ResourceManager.GetString("Batch_image", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Batch template.
        '''</summary>
        Friend ReadOnly Property Batch_template() As String
            Get
                Return ResourceManager.GetString("Batch_template", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Baud Rate.
        '''</summary>
        Friend ReadOnly Property Baud_Rate() As String
            Get
                Return ResourceManager.GetString("Baud_Rate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Booking customer id.
        '''</summary>
        Friend ReadOnly Property Booking_customer_id() As String
            Get
                Return ResourceManager.GetString("Booking_customer_id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Booking information.
        '''</summary>
        Friend ReadOnly Property Booking_information() As String
            Get
                Return ResourceManager.GetString("Booking_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Can download properties.
        '''</summary>
        Friend ReadOnly Property Can_download_properties() As String
            Get
                Return ResourceManager.GetString("Can_download_properties", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Can download replacements.
        '''</summary>
        Friend ReadOnly Property Can_download_replacements() As String
            Get
                Return ResourceManager.GetString("Can_download_replacements", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Can order.
        '''</summary>
        Friend ReadOnly Property Can_order() As String
            Get
                Return ResourceManager.GetString("Can_order", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Category Id.
        '''</summary>
        Friend ReadOnly Property Category_Id() As String
            Get
                Return ResourceManager.GetString("Category_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Certificate Id.
        '''</summary>
        Friend ReadOnly Property Certificate_Id() As String
            Get
                Return ResourceManager.GetString("Certificate_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à CertificateId.
        '''</summary>
        Friend ReadOnly Property CertificateId() As String
            Get
                Return ResourceManager.GetString("CertificateId", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Certificaten.
        '''</summary>
        Friend ReadOnly Property Certificaten() As String
            Get
                Return ResourceManager.GetString("Certificaten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Check scanner right file.
        '''</summary>
        Friend ReadOnly Property Check_scanner_right_file() As String
            Get
                Return ResourceManager.GetString("Check_scanner_right_file", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Check user.
        '''</summary>
        Friend ReadOnly Property Check_user() As String
            Get
                Return ResourceManager.GetString("Check_user", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Check user Id of the employee.
        '''</summary>
        Friend ReadOnly Property Check_user_id_of_the_employee() As String
            Get
                Return ResourceManager.GetString("Check_user_id_of_the_employee", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Classification.
        '''</summary>
        Friend ReadOnly Property Classification() As String
            Get
                Return ResourceManager.GetString("Classification", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à ClientCode.
        '''</summary>
        Friend ReadOnly Property ClientCode() As String
            Get
                Return ResourceManager.GetString("ClientCode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à CO2 Emission.
        '''</summary>
        Friend ReadOnly Property CO2_Emission() As String
            Get
                Return ResourceManager.GetString("CO2_Emission", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Collect Invoice.
        '''</summary>
        Friend ReadOnly Property Collect_Invoice() As String
            Get
                Return ResourceManager.GetString("Collect_Invoice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Collect orders Default.
        '''</summary>
        Friend ReadOnly Property Collect_orders_Default() As String
            Get
                Return ResourceManager.GetString("Collect_orders_Default", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Com Port.
        '''</summary>
        Friend ReadOnly Property Com_Port() As String
            Get
                Return ResourceManager.GetString("Com_Port", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Communication Protocol.
        '''</summary>
        Friend ReadOnly Property Communication_Protocol() As String
            Get
                Return ResourceManager.GetString("Communication_Protocol", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Communication Type.
        '''</summary>
        Friend ReadOnly Property Communication_Type() As String
            Get
                Return ResourceManager.GetString("Communication_Type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The addressline 1 entry is a required field.
        '''</summary>
        Friend ReadOnly Property COMPANY_Addressline_1_is_empty() As String
            Get
                Return ResourceManager.GetString("COMPANY_Addressline_1_is_empty", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Company group code.
        '''</summary>
        Friend ReadOnly Property Company_group_code() As String
            Get
                Return ResourceManager.GetString("Company_group_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The city name is a required field.
        '''</summary>
        Friend ReadOnly Property COMPANY_No_city_name_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_city_name_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No company information was provided.
        '''</summary>
        Friend ReadOnly Property COMPANY_No_company_information() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_company_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The country name is a required field.
        '''</summary>
        Friend ReadOnly Property COMPANY_No_country_name_entere() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_country_name_entere", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The name is a required field.
        '''</summary>
        Friend ReadOnly Property COMPANY_No_name_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_name_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The postalcode is a required field.
        '''</summary>
        Friend ReadOnly Property COMPANY_No_postalcode_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_postalcode_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The VAT nr is a required field.
        '''</summary>
        Friend ReadOnly Property COMPANY_No_VAT_nr_entered() As String
            Get
                Return ResourceManager.GetString("COMPANY_No_VAT_nr_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Confirmation email adress.
        '''</summary>
        Friend ReadOnly Property Confirmation_email_adress() As String
            Get
                Return ResourceManager.GetString("Confirmation_email_adress", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Connected device Id.
        '''</summary>
        Friend ReadOnly Property Connected_device_Id() As String
            Get
                Return ResourceManager.GetString("Connected_device_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Connected Scanner Id.
        '''</summary>
        Friend ReadOnly Property Connected_Scanner_Id() As String
            Get
                Return ResourceManager.GetString("Connected_Scanner_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Creation date and time.
        '''</summary>
        Friend ReadOnly Property Creation_date_and_time() As String
            Get
                Return ResourceManager.GetString("Creation_date_and_time", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Creation user.
        '''</summary>
        Friend ReadOnly Property Creation_user() As String
            Get
                Return ResourceManager.GetString("Creation_user", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Credit limit.
        '''</summary>
        Friend ReadOnly Property Credit_limit() As String
            Get
                Return ResourceManager.GetString("Credit_limit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Credit Note.
        '''</summary>
        Friend ReadOnly Property Credit_Note() As String
            Get
                Return ResourceManager.GetString("Credit_Note", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Current version.
        '''</summary>
        Friend ReadOnly Property Current_version() As String
            Get
                Return ResourceManager.GetString("Current_version", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Customer identification.
        '''</summary>
        Friend ReadOnly Property Customer_identification() As String
            Get
                Return ResourceManager.GetString("Customer_identification", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Databits.
        '''</summary>
        Friend ReadOnly Property Databits() As String
            Get
                Return ResourceManager.GetString("Databits", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à DefaultTruck.
        '''</summary>
        Friend ReadOnly Property DefaultTruck() As String
            Get
                Return ResourceManager.GetString("DefaultTruck", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The addressline 1 entry is a required field.
        '''</summary>
        Friend ReadOnly Property DELIVERY_Addressline_1_is_empt() As String
            Get
                Return ResourceManager.GetString("DELIVERY_Addressline_1_is_empt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Delivery information.
        '''</summary>
        Friend ReadOnly Property Delivery_information() As String
            Get
                Return ResourceManager.GetString("Delivery_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The city name is a required field.
        '''</summary>
        Friend ReadOnly Property DELIVERY_No_city_name_entered() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_city_name_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The country name is a required field.
        '''</summary>
        Friend ReadOnly Property DELIVERY_No_country_name_enter() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_country_name_enter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No delivery information was provided.
        '''</summary>
        Friend ReadOnly Property DELIVERY_No_delivery_informati() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_delivery_informati", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The name is a required field.
        '''</summary>
        Friend ReadOnly Property DELIVERY_No_name_entered() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_name_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The postalcode is a required field.
        '''</summary>
        Friend ReadOnly Property DELIVERY_No_postalcode_entered() As String
            Get
                Return ResourceManager.GetString("DELIVERY_No_postalcode_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Delivery Note.
        '''</summary>
        Friend ReadOnly Property Delivery_Note() As String
            Get
                Return ResourceManager.GetString("Delivery_Note", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Delivery Stop.
        '''</summary>
        Friend ReadOnly Property Delivery_Stop() As String
            Get
                Return ResourceManager.GetString("Delivery_Stop", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Devices.
        '''</summary>
        Friend ReadOnly Property Devices() As String
            Get
                Return ResourceManager.GetString("Devices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Directory path location for documents.
        '''</summary>
        Friend ReadOnly Property Directory_path_location_for_do() As String
            Get
                Return ResourceManager.GetString("Directory_path_location_for_do", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Directory path location for licenses.
        '''</summary>
        Friend ReadOnly Property Directory_path_location_for_li() As String
            Get
                Return ResourceManager.GetString("Directory_path_location_for_li", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Directory path location for reports.
        '''</summary>
        Friend ReadOnly Property Directory_path_location_for_re() As String
            Get
                Return ResourceManager.GetString("Directory_path_location_for_re", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Disable the map.
        '''</summary>
        Friend ReadOnly Property Disable_the_map() As String
            Get
                Return ResourceManager.GetString("Disable_the_map", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Distributed Brands.
        '''</summary>
        Friend ReadOnly Property Distributed_Brands() As String
            Get
                Return ResourceManager.GetString("Distributed_Brands", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Distribution Code.
        '''</summary>
        Friend ReadOnly Property Distribution_Code() As String
            Get
                Return ResourceManager.GetString("Distribution_Code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Document path for communications.
        '''</summary>
        Friend ReadOnly Property Document_path_for_communicatio() As String
            Get
                Return ResourceManager.GetString("Document_path_for_communicatio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Document path license template.
        '''</summary>
        Friend ReadOnly Property Document_path_license_template() As String
            Get
                Return ResourceManager.GetString("Document_path_license_template", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à DocumentPath.
        '''</summary>
        Friend ReadOnly Property DocumentPath() As String
            Get
                Return ResourceManager.GetString("DocumentPath", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Downloaded by customer.
        '''</summary>
        Friend ReadOnly Property Downloaded_by_customer() As String
            Get
                Return ResourceManager.GetString("Downloaded_by_customer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Eclic Id.
        '''</summary>
        Friend ReadOnly Property Eclic_Id() As String
            Get
                Return ResourceManager.GetString("Eclic_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à EIF stock information.
        '''</summary>
        Friend ReadOnly Property EIF_stock_information() As String
            Get
                Return ResourceManager.GetString("EIF_stock_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à EIF-Stock.
        '''</summary>
        Friend ReadOnly Property EIFSTOCK() As String
            Get
                Return ResourceManager.GetString("EIFSTOCK", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Eigher the email address is in use or the Id is wrong.
        '''</summary>
        Friend ReadOnly Property Eigher_the_email_address_is_in() As String
            Get
                Return ResourceManager.GetString("Eigher_the_email_address_is_in", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Electronic invoice.
        '''</summary>
        Friend ReadOnly Property Electronic_invoice() As String
            Get
                Return ResourceManager.GetString("Electronic_invoice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Electronic invoice email 0.
        '''</summary>
        Friend ReadOnly Property Electronic_invoice_email0() As String
            Get
                Return ResourceManager.GetString("Electronic_invoice_email0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Electronic order email.
        '''</summary>
        Friend ReadOnly Property Electronic_order_email() As String
            Get
                Return ResourceManager.GetString("Electronic_order_email", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Electronic Shipment Note.
        '''</summary>
        Friend ReadOnly Property Electronic_Shipment_Note() As String
            Get
                Return ResourceManager.GetString("Electronic_Shipment_Note", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Electronic Shipment Note-Email.
        '''</summary>
        Friend ReadOnly Property Electronic_Shipment_Note_Email() As String
            Get
                Return ResourceManager.GetString("Electronic_Shipment_Note_Email", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Email body for mailing license.
        '''</summary>
        Friend ReadOnly Property Email_body_for_mailing_license() As String
            Get
                Return ResourceManager.GetString("Email_body_for_mailing_license", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Email body licenses.
        '''</summary>
        Friend ReadOnly Property Email_body_licenses() As String
            Get
                Return ResourceManager.GetString("Email_body_licenses", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Email subject for mailing the license.
        '''</summary>
        Friend ReadOnly Property Email_subject_for_mailing_the_() As String
            Get
                Return ResourceManager.GetString("Email_subject_for_mailing_the_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Email subject licenses.
        '''</summary>
        Friend ReadOnly Property Email_subject_licenses() As String
            Get
                Return ResourceManager.GetString("Email_subject_licenses", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Employee badge number.
        '''</summary>
        Friend ReadOnly Property Employee_badge_number() As String
            Get
                Return ResourceManager.GetString("Employee_badge_number", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Employee information.
        '''</summary>
        Friend ReadOnly Property Employee_information() As String
            Get
                Return ResourceManager.GetString("Employee_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Enable informex.
        '''</summary>
        Friend ReadOnly Property Enable_informex() As String
            Get
                Return ResourceManager.GetString("Enable_informex", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à End of month.
        '''</summary>
        Friend ReadOnly Property End_of_month() As String
            Get
                Return ResourceManager.GetString("End_of_month", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Endpoint for the european VIES.
        '''</summary>
        Friend ReadOnly Property Endpoint_for_the_european_VIES() As String
            Get
                Return ResourceManager.GetString("Endpoint_for_the_european_VIES", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à ExportFormat.
        '''</summary>
        Friend ReadOnly Property ExportFormat() As String
            Get
                Return ResourceManager.GetString("ExportFormat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à PDF/XLS/XLSX.
        '''</summary>
        Friend ReadOnly Property ExportFormat_PDF_XLS_XLSX() As String
            Get
                Return ResourceManager.GetString("ExportFormat_PDF_XLS_XLSX", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à External Devices.
        '''</summary>
        Friend ReadOnly Property External_Devices() As String
            Get
                Return ResourceManager.GetString("External_Devices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à External Id.
        '''</summary>
        Friend ReadOnly Property External_Id() As String
            Get
                Return ResourceManager.GetString("External_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à External link information.
        '''</summary>
        Friend ReadOnly Property External_link_information() As String
            Get
                Return ResourceManager.GetString("External_link_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à External links.
        '''</summary>
        Friend ReadOnly Property External_links() As String
            Get
                Return ResourceManager.GetString("External_links", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à External offer.
        '''</summary>
        Friend ReadOnly Property External_offer() As String
            Get
                Return ResourceManager.GetString("External_offer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extra employee information.
        '''</summary>
        Friend ReadOnly Property Extra_employee_information() As String
            Get
                Return ResourceManager.GetString("Extra_employee_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fill in the right path to the location of the PDF template used for qualifications and unit section blocks.
        '''</summary>
        Friend ReadOnly Property Fill_in_the_right_path_to_the_() As String
            Get
                Return ResourceManager.GetString("Fill_in_the_right_path_to_the_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Fix Transport Cost.
        '''</summary>
        Friend ReadOnly Property Fix_Transport_Cost() As String
            Get
                Return ResourceManager.GetString("Fix_Transport_Cost", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Free quantity.
        '''</summary>
        Friend ReadOnly Property Free_quantity() As String
            Get
                Return ResourceManager.GetString("Free_quantity", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à FTP Password.
        '''</summary>
        Friend ReadOnly Property FTP_Password() As String
            Get
                Return ResourceManager.GetString("FTP_Password", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à FTP Path.
        '''</summary>
        Friend ReadOnly Property FTP_Path() As String
            Get
                Return ResourceManager.GetString("FTP_Path", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à FTP User.
        '''</summary>
        Friend ReadOnly Property FTP_User() As String
            Get
                Return ResourceManager.GetString("FTP_User", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Gateway.
        '''</summary>
        Friend ReadOnly Property Gateway() As String
            Get
                Return ResourceManager.GetString("Gateway", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Geographic information.
        '''</summary>
        Friend ReadOnly Property Geographic_information() As String
            Get
                Return ResourceManager.GetString("Geographic_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Hide price lists.
        '''</summary>
        Friend ReadOnly Property Hide_price_lists() As String
            Get
                Return ResourceManager.GetString("Hide_price_lists", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Hide prices.
        '''</summary>
        Friend ReadOnly Property Hide_prices() As String
            Get
                Return ResourceManager.GetString("Hide_prices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Hide search window.
        '''</summary>
        Friend ReadOnly Property Hide_search_window() As String
            Get
                Return ResourceManager.GetString("Hide_search_window", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Hide the search window when opening the order form..
        '''</summary>
        Friend ReadOnly Property Hide_the_search_window_when_op() As String
            Get
                Return ResourceManager.GetString("Hide_the_search_window_when_op", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à HostPath.
        '''</summary>
        Friend ReadOnly Property HostPath() As String
            Get
                Return ResourceManager.GetString("HostPath", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identification UID.
        '''</summary>
        Friend ReadOnly Property Identification_UID() As String
            Get
                Return ResourceManager.GetString("Identification_UID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Identifier for IC Clients.
        '''</summary>
        Friend ReadOnly Property Identifier_for_IC_Clients() As String
            Get
                Return ResourceManager.GetString("Identifier_for_IC_Clients", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Import/export path for IC orders.
        '''</summary>
        Friend ReadOnly Property Import_export_path_for_IC_orde() As String
            Get
                Return ResourceManager.GetString("Import_export_path_for_IC_orde", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Import/export path for IC order lines.
        '''</summary>
        Friend ReadOnly Property Import_export_path_for_IC_orde0() As String
            Get
                Return ResourceManager.GetString("Import_export_path_for_IC_orde0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Import/export path for IC documents.
        '''</summary>
        Friend ReadOnly Property Import_export_path_for_IC_orde1() As String
            Get
                Return ResourceManager.GetString("Import_export_path_for_IC_orde1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Import/export path for IC documents.
        '''</summary>
        Friend ReadOnly Property Import_export_path_for_IC_orde2() As String
            Get
                Return ResourceManager.GetString("Import_export_path_for_IC_orde2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à In Group.
        '''</summary>
        Friend ReadOnly Property In_Group() As String
            Get
                Return ResourceManager.GetString("In_Group", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à IncludePrices.
        '''</summary>
        Friend ReadOnly Property IncludePrices() As String
            Get
                Return ResourceManager.GetString("IncludePrices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Intercompany.
        '''</summary>
        Friend ReadOnly Property Intercompany() As String
            Get
                Return ResourceManager.GetString("Intercompany", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Internal Order Email.
        '''</summary>
        Friend ReadOnly Property Internal_Order_Email() As String
            Get
                Return ResourceManager.GetString("Internal_Order_Email", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Invoice.
        '''</summary>
        Friend ReadOnly Property Invoice() As String
            Get
                Return ResourceManager.GetString("Invoice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Invoice date.
        '''</summary>
        Friend ReadOnly Property Invoice_date() As String
            Get
                Return ResourceManager.GetString("Invoice_date", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Invoice Per Colli.
        '''</summary>
        Friend ReadOnly Property Invoice_Per_Colli() As String
            Get
                Return ResourceManager.GetString("Invoice_Per_Colli", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Invoice Per Order.
        '''</summary>
        Friend ReadOnly Property Invoice_Per_Order() As String
            Get
                Return ResourceManager.GetString("Invoice_Per_Order", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Invoice Period.
        '''</summary>
        Friend ReadOnly Property Invoice_Period() As String
            Get
                Return ResourceManager.GetString("Invoice_Period", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Invoice Report Number.
        '''</summary>
        Friend ReadOnly Property Invoice_Report_Number() As String
            Get
                Return ResourceManager.GetString("Invoice_Report_Number", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Invoicing information.
        '''</summary>
        Friend ReadOnly Property Invoicing_information() As String
            Get
                Return ResourceManager.GetString("Invoicing_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à IP Address.
        '''</summary>
        Friend ReadOnly Property IP_Address() As String
            Get
                Return ResourceManager.GetString("IP_Address", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Is RenleTor Customer.
        '''</summary>
        Friend ReadOnly Property Is_RenleTor_Customer() As String
            Get
                Return ResourceManager.GetString("Is_RenleTor_Customer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Is WACS Customer.
        '''</summary>
        Friend ReadOnly Property Is_WACS_Customer() As String
            Get
                Return ResourceManager.GetString("Is_WACS_Customer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Keep Cancel expire period.
        '''</summary>
        Friend ReadOnly Property Keep_Cancel_expire_period() As String
            Get
                Return ResourceManager.GetString("Keep_Cancel_expire_period", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Keep or Cancel Request.
        '''</summary>
        Friend ReadOnly Property Keep_or_Cancel_Request() As String
            Get
                Return ResourceManager.GetString("Keep_or_Cancel_Request", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Key for accessing the open street map directions.
        '''</summary>
        Friend ReadOnly Property Key_for_accessing_the_open_str() As String
            Get
                Return ResourceManager.GetString("Key_for_accessing_the_open_str", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Label type.
        '''</summary>
        Friend ReadOnly Property Label_type() As String
            Get
                Return ResourceManager.GetString("Label_type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Last changed date and time.
        '''</summary>
        Friend ReadOnly Property Last_changed_date_and_time() As String
            Get
                Return ResourceManager.GetString("Last_changed_date_and_time", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Last changed user.
        '''</summary>
        Friend ReadOnly Property Last_changed_user() As String
            Get
                Return ResourceManager.GetString("Last_changed_user", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Latitude.
        '''</summary>
        Friend ReadOnly Property Latitude() As String
            Get
                Return ResourceManager.GetString("Latitude", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à License plate.
        '''</summary>
        Friend ReadOnly Property License_plate() As String
            Get
                Return ResourceManager.GetString("License_plate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Log information.
        '''</summary>
        Friend ReadOnly Property Log_information() As String
            Get
                Return ResourceManager.GetString("Log_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Login account.
        '''</summary>
        Friend ReadOnly Property Login_account() As String
            Get
                Return ResourceManager.GetString("Login_account", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Login password.
        '''</summary>
        Friend ReadOnly Property Login_password() As String
            Get
                Return ResourceManager.GetString("Login_password", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Login password iterations.
        '''</summary>
        Friend ReadOnly Property Login_password_iterations() As String
            Get
                Return ResourceManager.GetString("Login_password_iterations", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Login password salt.
        '''</summary>
        Friend ReadOnly Property Login_password_salt() As String
            Get
                Return ResourceManager.GetString("Login_password_salt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Login token.
        '''</summary>
        Friend ReadOnly Property Login_token() As String
            Get
                Return ResourceManager.GetString("Login_token", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Login token valid until.
        '''</summary>
        Friend ReadOnly Property Login_token_valid_until() As String
            Get
                Return ResourceManager.GetString("Login_token_valid_until", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Logout from other machine or create a new token..
        '''</summary>
        Friend ReadOnly Property Logout_from_other_machine_or_c() As String
            Get
                Return ResourceManager.GetString("Logout_from_other_machine_or_c", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Longitude.
        '''</summary>
        Friend ReadOnly Property Longitude() As String
            Get
                Return ResourceManager.GetString("Longitude", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à MAC Address.
        '''</summary>
        Friend ReadOnly Property MAC_Address() As String
            Get
                Return ResourceManager.GetString("MAC_Address", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Make sure the password containes a dot &apos;.&apos;.
        '''</summary>
        Friend ReadOnly Property Make_sure_the_password_contain() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_password_contain", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Make sure the pasword contains letters and numbers and is at leat 7 characters long.
        '''</summary>
        Friend ReadOnly Property Make_sure_the_pasword_contains() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_pasword_contains", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Make sure the printer is installed on this computer.
        '''</summary>
        Friend ReadOnly Property Make_sure_the_printer_is_conne() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_printer_is_conne", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Make sure the values for passworditerations and salt length are lower then 1000.
        '''</summary>
        Friend ReadOnly Property Make_sure_the_values_for_passw() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_values_for_passw", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à MapQuest key.
        '''</summary>
        Friend ReadOnly Property MapQuest_key() As String
            Get
                Return ResourceManager.GetString("MapQuest_key", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Master address line.
        '''</summary>
        Friend ReadOnly Property Master_address_line() As String
            Get
                Return ResourceManager.GetString("Master_address_line", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Merge Manual Invoices.
        '''</summary>
        Friend ReadOnly Property Merge_Manual_Invoices() As String
            Get
                Return ResourceManager.GetString("Merge_Manual_Invoices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Min Revenue Per Day.
        '''</summary>
        Friend ReadOnly Property Min_Revenue_Per_Day() As String
            Get
                Return ResourceManager.GetString("Min_Revenue_Per_Day", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Multiple brand selection.
        '''</summary>
        Friend ReadOnly Property Multiple_brand_selection() As String
            Get
                Return ResourceManager.GetString("Multiple_brand_selection", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Multiple customers found with this credentials. UID is required.
        '''</summary>
        Friend ReadOnly Property Multiple_customers_found_with_() As String
            Get
                Return ResourceManager.GetString("Multiple_customers_found_with_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Mundo Id.
        '''</summary>
        Friend ReadOnly Property Mundo_Id() As String
            Get
                Return ResourceManager.GetString("Mundo_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à New document.
        '''</summary>
        Friend ReadOnly Property New_document() As String
            Get
                Return ResourceManager.GetString("New_document", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No company information was provided.
        '''</summary>
        Friend ReadOnly Property No_company_information_was_pro() As String
            Get
                Return ResourceManager.GetString("No_company_information_was_pro", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No customer found for UID.
        '''</summary>
        Friend ReadOnly Property No_customer_found_for_UID() As String
            Get
                Return ResourceManager.GetString("No_customer_found_for_UID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No delivery information was provided.
        '''</summary>
        Friend ReadOnly Property No_delivery_information_was_pr() As String
            Get
                Return ResourceManager.GetString("No_delivery_information_was_pr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No password was provided.
        '''</summary>
        Friend ReadOnly Property No_password_was_provided() As String
            Get
                Return ResourceManager.GetString("No_password_was_provided", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No personal information was provided.
        '''</summary>
        Friend ReadOnly Property No_personal_information_was_pr() As String
            Get
                Return ResourceManager.GetString("No_personal_information_was_pr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à OES price based on OEM.
        '''</summary>
        Friend ReadOnly Property OES_price_based_on_OEM() As String
            Get
                Return ResourceManager.GetString("OES_price_based_on_OEM", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Offer.
        '''</summary>
        Friend ReadOnly Property Offer() As String
            Get
                Return ResourceManager.GetString("Offer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à One of the vat codes could not be found if you have entered part of the vat code with &apos;*&apos; for searching.
        '''</summary>
        Friend ReadOnly Property One_of_the_vat_codes_could_not() As String
            Get
                Return ResourceManager.GetString("One_of_the_vat_codes_could_not", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à One of the vat codes could not be found if you have entered part of the vat code between &apos;.&apos; and &apos;*&apos;..
        '''</summary>
        Friend ReadOnly Property One_of_the_vat_codes_could_not0() As String
            Get
                Return ResourceManager.GetString("One_of_the_vat_codes_could_not0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Order at specific supplier.
        '''</summary>
        Friend ReadOnly Property Order_at_specific_supplier() As String
            Get
                Return ResourceManager.GetString("Order_at_specific_supplier", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Order confirmation.
        '''</summary>
        Friend ReadOnly Property Order_confirmation() As String
            Get
                Return ResourceManager.GetString("Order_confirmation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Order Input Information.
        '''</summary>
        Friend ReadOnly Property Order_Input_Information() As String
            Get
                Return ResourceManager.GetString("Order_Input_Information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Order Warning.
        '''</summary>
        Friend ReadOnly Property Order_Warning() As String
            Get
                Return ResourceManager.GetString("Order_Warning", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Parcel.
        '''</summary>
        Friend ReadOnly Property Parcel() As String
            Get
                Return ResourceManager.GetString("Parcel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Parcel label.
        '''</summary>
        Friend ReadOnly Property Parcel_label() As String
            Get
                Return ResourceManager.GetString("Parcel_label", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Parity.
        '''</summary>
        Friend ReadOnly Property Parity() As String
            Get
                Return ResourceManager.GetString("Parity", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Part Number.
        '''</summary>
        Friend ReadOnly Property Part_Number() As String
            Get
                Return ResourceManager.GetString("Part_Number", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Password.
        '''</summary>
        Friend ReadOnly Property Password() As String
            Get
                Return ResourceManager.GetString("Password", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Path of the reports templates for automail.
        '''</summary>
        Friend ReadOnly Property Path_of_the_reports_templates_() As String
            Get
                Return ResourceManager.GetString("Path_of_the_reports_templates_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Payment Condition.
        '''</summary>
        Friend ReadOnly Property Payment_Condition() As String
            Get
                Return ResourceManager.GetString("Payment_Condition", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Payment condition.
        '''</summary>
        Friend ReadOnly Property Payment_condition0() As String
            Get
                Return ResourceManager.GetString("Payment_condition0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Payment days.
        '''</summary>
        Friend ReadOnly Property Payment_days() As String
            Get
                Return ResourceManager.GetString("Payment_days", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à PaymentCondition.
        '''</summary>
        Friend ReadOnly Property PaymentCondition() As String
            Get
                Return ResourceManager.GetString("PaymentCondition", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Percentage discount.
        '''</summary>
        Friend ReadOnly Property Percentage_discount() As String
            Get
                Return ResourceManager.GetString("Percentage_discount", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The addressline 1 entry is a required field.
        '''</summary>
        Friend ReadOnly Property PERSONAL_Addressline_1_is_empt() As String
            Get
                Return ResourceManager.GetString("PERSONAL_Addressline_1_is_empt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Email already in use.
        '''</summary>
        Friend ReadOnly Property PERSONAL_Email_already_in_use() As String
            Get
                Return ResourceManager.GetString("PERSONAL_Email_already_in_use", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The city name is a required field.
        '''</summary>
        Friend ReadOnly Property PERSONAL_No_city_name_entered() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_city_name_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The country name is a required field.
        '''</summary>
        Friend ReadOnly Property PERSONAL_No_country_name_enter() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_country_name_enter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The name is a required field.
        '''</summary>
        Friend ReadOnly Property PERSONAL_No_name_entered() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_name_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à No personal information was provided.
        '''</summary>
        Friend ReadOnly Property PERSONAL_No_personal_informati() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_personal_informati", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The postalcode is a required field.
        '''</summary>
        Friend ReadOnly Property PERSONAL_No_postalcode_entered() As String
            Get
                Return ResourceManager.GetString("PERSONAL_No_postalcode_entered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Pick Up Default.
        '''</summary>
        Friend ReadOnly Property Pick_Up_Default() As String
            Get
                Return ResourceManager.GetString("Pick_Up_Default", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Please check badgenumber.
        '''</summary>
        Friend ReadOnly Property Please_check_badgenumber() As String
            Get
                Return ResourceManager.GetString("Please_check_badgenumber", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Please provide a password.
        '''</summary>
        Friend ReadOnly Property Please_provide_a_password() As String
            Get
                Return ResourceManager.GetString("Please_provide_a_password", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Please provide a password of stock with that price.
        '''</summary>
        Friend ReadOnly Property Please_provide_a_password_of_s() As String
            Get
                Return ResourceManager.GetString("Please_provide_a_password_of_s", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Port number.
        '''</summary>
        Friend ReadOnly Property Port_number() As String
            Get
                Return ResourceManager.GetString("Port_number", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Preannouncement Communication Duration.
        '''</summary>
        Friend ReadOnly Property Preannouncement_Communication_() As String
            Get
                Return ResourceManager.GetString("Preannouncement_Communication_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Preannouncement Document Required.
        '''</summary>
        Friend ReadOnly Property Preannouncement_Document_Requi() As String
            Get
                Return ResourceManager.GetString("Preannouncement_Document_Requi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Prepayment.
        '''</summary>
        Friend ReadOnly Property Prepayment() As String
            Get
                Return ResourceManager.GetString("Prepayment", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Pricing Region.
        '''</summary>
        Friend ReadOnly Property Pricing_Region() As String
            Get
                Return ResourceManager.GetString("Pricing_Region", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Printer IP address.
        '''</summary>
        Friend ReadOnly Property Printer_IP_adress() As String
            Get
                Return ResourceManager.GetString("Printer_IP_adress", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Printer mode.
        '''</summary>
        Friend ReadOnly Property Printer_mode() As String
            Get
                Return ResourceManager.GetString("Printer_mode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Printer name.
        '''</summary>
        Friend ReadOnly Property Printer_name() As String
            Get
                Return ResourceManager.GetString("Printer_name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Printer port.
        '''</summary>
        Friend ReadOnly Property Printer_port() As String
            Get
                Return ResourceManager.GetString("Printer_port", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Purchase information.
        '''</summary>
        Friend ReadOnly Property Purchase_information() As String
            Get
                Return ResourceManager.GetString("Purchase_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à PurchaseOrdertype.////   1=purchase order based on customer /   2=purchase order based on archive orders.
        '''</summary>
        Friend ReadOnly Property PurchaseOrdertype() As String
            Get
                Return ResourceManager.GetString("PurchaseOrdertype", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à PurchOrderEmailbcc.
        '''</summary>
        Friend ReadOnly Property PurchOrderEmailbcc() As String
            Get
                Return ResourceManager.GetString("PurchOrderEmailbcc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à PurchOrderEmailcc.
        '''</summary>
        Friend ReadOnly Property PurchOrderEmailcc() As String
            Get
                Return ResourceManager.GetString("PurchOrderEmailcc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à PurchOrderEmailFrom.
        '''</summary>
        Friend ReadOnly Property PurchOrderEmailFrom() As String
            Get
                Return ResourceManager.GetString("PurchOrderEmailFrom", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à PurchOrderEmailTo.
        '''</summary>
        Friend ReadOnly Property PurchOrderEmailTo() As String
            Get
                Return ResourceManager.GetString("PurchOrderEmailTo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Quantity discount.
        '''</summary>
        Friend ReadOnly Property Quantity_discount() As String
            Get
                Return ResourceManager.GetString("Quantity_discount", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 1.
        '''</summary>
        Friend ReadOnly Property Report_1() As String
            Get
                Return ResourceManager.GetString("Report_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 2.
        '''</summary>
        Friend ReadOnly Property Report_2() As String
            Get
                Return ResourceManager.GetString("Report_2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 3.
        '''</summary>
        Friend ReadOnly Property Report_3() As String
            Get
                Return ResourceManager.GetString("Report_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 4.
        '''</summary>
        Friend ReadOnly Property Report_4() As String
            Get
                Return ResourceManager.GetString("Report_4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Report 5.
        '''</summary>
        Friend ReadOnly Property Report_5() As String
            Get
                Return ResourceManager.GetString("Report_5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Reporting.
        '''</summary>
        Friend ReadOnly Property Reporting() As String
            Get
                Return ResourceManager.GetString("Reporting", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Reports Path.
        '''</summary>
        Friend ReadOnly Property Reports_Path() As String
            Get
                Return ResourceManager.GetString("Reports_Path", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Representative.
        '''</summary>
        Friend ReadOnly Property Representative() As String
            Get
                Return ResourceManager.GetString("Representative", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Restart the thrift endpoint.
        '''</summary>
        Friend ReadOnly Property Restart_the_thrift_endpoint() As String
            Get
                Return ResourceManager.GetString("Restart_the_thrift_endpoint", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Retour information.
        '''</summary>
        Friend ReadOnly Property Retour_information() As String
            Get
                Return ResourceManager.GetString("Retour_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Rounding factor.
        '''</summary>
        Friend ReadOnly Property Rounding_factor() As String
            Get
                Return ResourceManager.GetString("Rounding_factor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Sales information.
        '''</summary>
        Friend ReadOnly Property Sales_information() As String
            Get
                Return ResourceManager.GetString("Sales_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Sales ledger company code.
        '''</summary>
        Friend ReadOnly Property Sales_ledger_company_code() As String
            Get
                Return ResourceManager.GetString("Sales_ledger_company_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Scanner Rights File.
        '''</summary>
        Friend ReadOnly Property Scanner_Rights_File() As String
            Get
                Return ResourceManager.GetString("Scanner_Rights_File", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Security Information.
        '''</summary>
        Friend ReadOnly Property Security_Information() As String
            Get
                Return ResourceManager.GetString("Security_Information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à SECURITY: The pasword does not contains letters and numbers and is at leat 7 characters long.
        '''</summary>
        Friend ReadOnly Property SECURITY_The_pasword_does_not_() As String
            Get
                Return ResourceManager.GetString("SECURITY_The_pasword_does_not_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à ECURITY: The pasword does not containes a &apos;.&apos;..
        '''</summary>
        Friend ReadOnly Property SECURITY_The_pasword_does_not_0() As String
            Get
                Return ResourceManager.GetString("SECURITY_The_pasword_does_not_0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Serial Nr.
        '''</summary>
        Friend ReadOnly Property Serial_Nr() As String
            Get
                Return ResourceManager.GetString("Serial_Nr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Server host.
        '''</summary>
        Friend ReadOnly Property Server_host() As String
            Get
                Return ResourceManager.GetString("Server_host", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à ServerHost.
        '''</summary>
        Friend ReadOnly Property ServerHost() As String
            Get
                Return ResourceManager.GetString("ServerHost", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à ServerPath.
        '''</summary>
        Friend ReadOnly Property ServerPath() As String
            Get
                Return ResourceManager.GetString("ServerPath", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à ServerPort.
        '''</summary>
        Friend ReadOnly Property ServerPort() As String
            Get
                Return ResourceManager.GetString("ServerPort", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Shipment Region.
        '''</summary>
        Friend ReadOnly Property Shipment_Region() As String
            Get
                Return ResourceManager.GetString("Shipment_Region", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Signature full path.
        '''</summary>
        Friend ReadOnly Property Signature_full_path() As String
            Get
                Return ResourceManager.GetString("Signature_full_path", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Single brand short code.
        '''</summary>
        Friend ReadOnly Property Single_brand_short_code() As String
            Get
                Return ResourceManager.GetString("Single_brand_short_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Specific supplier id.
        '''</summary>
        Friend ReadOnly Property Specific_supplier_id() As String
            Get
                Return ResourceManager.GetString("Specific_supplier_id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Standard delivery period.
        '''</summary>
        Friend ReadOnly Property Standard_delivery_period() As String
            Get
                Return ResourceManager.GetString("Standard_delivery_period", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Stop Bit.
        '''</summary>
        Friend ReadOnly Property Stop_Bit() As String
            Get
                Return ResourceManager.GetString("Stop_Bit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Supplier information.
        '''</summary>
        Friend ReadOnly Property Supplier_information() As String
            Get
                Return ResourceManager.GetString("Supplier_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Supplier short code.
        '''</summary>
        Friend ReadOnly Property Supplier_short_code() As String
            Get
                Return ResourceManager.GetString("Supplier_short_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à TankCleaning invoicing.
        '''</summary>
        Friend ReadOnly Property TankCleaning_invoicing() As String
            Get
                Return ResourceManager.GetString("TankCleaning_invoicing", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Target category for IC orders.
        '''</summary>
        Friend ReadOnly Property Target_category_for_IC_orders() As String
            Get
                Return ResourceManager.GetString("Target_category_for_IC_orders", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Target Thrift Endpoint.
        '''</summary>
        Friend ReadOnly Property Target_Thrift_Endpoint() As String
            Get
                Return ResourceManager.GetString("Target_Thrift_Endpoint", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The account has been blocked please contact the transport planning.
        '''</summary>
        Friend ReadOnly Property The_account_has_been_blocked_p() As String
            Get
                Return ResourceManager.GetString("The_account_has_been_blocked_p", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The account has not been activated.
        '''</summary>
        Friend ReadOnly Property The_account_has_not_been_activ() As String
            Get
                Return ResourceManager.GetString("The_account_has_not_been_activ", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The addressline 1 entry is a required field.
        '''</summary>
        Friend ReadOnly Property The_addressline_1_entry_is_a_r() As String
            Get
                Return ResourceManager.GetString("The_addressline_1_entry_is_a_r", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The batch template file does not exist.
        '''</summary>
        Friend ReadOnly Property The_batch_template_file_does_n() As String
            Get
                Return ResourceManager.GetString("The_batch_template_file_does_n", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The city name is a required field.
        '''</summary>
        Friend ReadOnly Property The_city_name_is_a_required_fi() As String
            Get
                Return ResourceManager.GetString("The_city_name_is_a_required_fi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The combination email address and password could not be found..
        '''</summary>
        Friend ReadOnly Property The_combination_email_address_() As String
            Get
                Return ResourceManager.GetString("The_combination_email_address_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The country name is a required field.
        '''</summary>
        Friend ReadOnly Property The_country_name_is_a_required() As String
            Get
                Return ResourceManager.GetString("The_country_name_is_a_required", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The given Indentification UID does not correspond with the Company information..
        '''</summary>
        Friend ReadOnly Property The_given_Indentification_UID_() As String
            Get
                Return ResourceManager.GetString("The_given_Indentification_UID_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The given UID is not found as valid UID for our system.
        '''</summary>
        Friend ReadOnly Property The_given_UID_is_not_found_as_() As String
            Get
                Return ResourceManager.GetString("The_given_UID_is_not_found_as_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The IP adress of the printer (not necessary for USB and TCP/IP b).
        '''</summary>
        Friend ReadOnly Property The_IP_adress_of_the_printer() As String
            Get
                Return ResourceManager.GetString("The_IP_adress_of_the_printer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The IP port of the printer (not necessary for USB and TCP/IP b).
        '''</summary>
        Friend ReadOnly Property The_IP_port_of_the_printer() As String
            Get
                Return ResourceManager.GetString("The_IP_port_of_the_printer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The location of the logo for the purchase order. Leave empty if there is no logo..
        '''</summary>
        Friend ReadOnly Property The_location_of_the_logo_for_t() As String
            Get
                Return ResourceManager.GetString("The_location_of_the_logo_for_t", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The location of the template for the purchase order..
        '''</summary>
        Friend ReadOnly Property The_location_of_the_template_f() As String
            Get
                Return ResourceManager.GetString("The_location_of_the_template_f", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The map will be disabled when there are more then 10 vehicles visible.
        '''</summary>
        Friend ReadOnly Property The_map_will_be_disabled_when_() As String
            Get
                Return ResourceManager.GetString("The_map_will_be_disabled_when_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The mode of the printer (USB, TCP/IP...) to be filled if a new printer will be installed.
        '''</summary>
        Friend ReadOnly Property The_mode_of_the_printer_USB_TC() As String
            Get
                Return ResourceManager.GetString("The_mode_of_the_printer_USB_TC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The name is a required field.
        '''</summary>
        Friend ReadOnly Property The_name_is_a_required_field() As String
            Get
                Return ResourceManager.GetString("The_name_is_a_required_field", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The name of the printer if you want to add a printer to the company list not connected via USB..
        '''</summary>
        Friend ReadOnly Property The_name_of_the_printer_if_you() As String
            Get
                Return ResourceManager.GetString("The_name_of_the_printer_if_you", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The Password and the password check did not match.
        '''</summary>
        Friend ReadOnly Property The_Password_and_the_password_() As String
            Get
                Return ResourceManager.GetString("The_Password_and_the_password_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The postalcode is a required field.
        '''</summary>
        Friend ReadOnly Property The_postalcode_is_a_required_f() As String
            Get
                Return ResourceManager.GetString("The_postalcode_is_a_required_f", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The provide token was missing or does not exist..
        '''</summary>
        Friend ReadOnly Property The_provide_token_was_missing_() As String
            Get
                Return ResourceManager.GetString("The_provide_token_was_missing_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The provided password was to similar to the one that already exists.
        '''</summary>
        Friend ReadOnly Property The_provided_password_was_to_s() As String
            Get
                Return ResourceManager.GetString("The_provided_password_was_to_s", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The provided VATNumber is not valid.
        '''</summary>
        Friend ReadOnly Property The_provided_VATNumber_is_not_() As String
            Get
                Return ResourceManager.GetString("The_provided_VATNumber_is_not_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The used token might have expired or does not exist.
        '''</summary>
        Friend ReadOnly Property The_used_token_might_have_expi() As String
            Get
                Return ResourceManager.GetString("The_used_token_might_have_expi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The VAT nr is a required field.
        '''</summary>
        Friend ReadOnly Property The_VAT_nr_is_a_required_field() As String
            Get
                Return ResourceManager.GetString("The_VAT_nr_is_a_required_field", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The VIES endpoint address is maybe down.
        '''</summary>
        Friend ReadOnly Property The_VIES_endpoint_address_is_m() As String
            Get
                Return ResourceManager.GetString("The_VIES_endpoint_address_is_m", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à The VIES service might be down.
        '''</summary>
        Friend ReadOnly Property The_VIES_service_might_be_down() As String
            Get
                Return ResourceManager.GetString("The_VIES_service_might_be_down", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à There is no printer found.
        '''</summary>
        Friend ReadOnly Property There_is_no_printer_found() As String
            Get
                Return ResourceManager.GetString("There_is_no_printer_found", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Third party 1.
        '''</summary>
        Friend ReadOnly Property Third_party_1() As String
            Get
                Return ResourceManager.GetString("Third_party_1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Thrift endpoint is down unable to reach service.
        '''</summary>
        Friend ReadOnly Property Thrift_endpoint_is_down_unable() As String
            Get
                Return ResourceManager.GetString("Thrift_endpoint_is_down_unable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à TourCode.
        '''</summary>
        Friend ReadOnly Property TourCode() As String
            Get
                Return ResourceManager.GetString("TourCode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Trailer information.
        '''</summary>
        Friend ReadOnly Property Trailer_information() As String
            Get
                Return ResourceManager.GetString("Trailer_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Transport Cost.
        '''</summary>
        Friend ReadOnly Property Transport_Cost() As String
            Get
                Return ResourceManager.GetString("Transport_Cost", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Truck information.
        '''</summary>
        Friend ReadOnly Property Truck_information() As String
            Get
                Return ResourceManager.GetString("Truck_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à UBL.
        '''</summary>
        Friend ReadOnly Property UBL() As String
            Get
                Return ResourceManager.GetString("UBL", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à UBL information.
        '''</summary>
        Friend ReadOnly Property UBL_information() As String
            Get
                Return ResourceManager.GetString("UBL_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Undefined.
        '''</summary>
        Friend ReadOnly Property Undefined() As String
            Get
                Return ResourceManager.GetString("Undefined", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Unknown scanner right file.
        '''</summary>
        Friend ReadOnly Property Unknown_scanner_right_file() As String
            Get
                Return ResourceManager.GetString("Unknown_scanner_right_file", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Unknown user.
        '''</summary>
        Friend ReadOnly Property Unknown_user() As String
            Get
                Return ResourceManager.GetString("Unknown_user", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Unknown user Id.
        '''</summary>
        Friend ReadOnly Property Unknown_user_Id() As String
            Get
                Return ResourceManager.GetString("Unknown_user_Id", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Use address line 1 for the locations name (mandatory).
        '''</summary>
        Friend ReadOnly Property Use_address_line_1_for_the_loc() As String
            Get
                Return ResourceManager.GetString("Use_address_line_1_for_the_loc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Use address line 2 for the locations name.
        '''</summary>
        Friend ReadOnly Property Use_address_line_2_for_the_loc() As String
            Get
                Return ResourceManager.GetString("Use_address_line_2_for_the_loc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à use address line 3 for the locations name.
        '''</summary>
        Friend ReadOnly Property Use_address_line_3_for_the_loc() As String
            Get
                Return ResourceManager.GetString("Use_address_line_3_for_the_loc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Use Rounding System.
        '''</summary>
        Friend ReadOnly Property Use_Rounding_System() As String
            Get
                Return ResourceManager.GetString("Use_Rounding_System", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à User logged on other machine.
        '''</summary>
        Friend ReadOnly Property User_logged_on_other_machine() As String
            Get
                Return ResourceManager.GetString("User_logged_on_other_machine", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à UserId.
        '''</summary>
        Friend ReadOnly Property UserId() As String
            Get
                Return ResourceManager.GetString("UserId", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Valuta.
        '''</summary>
        Friend ReadOnly Property Valuta() As String
            Get
                Return ResourceManager.GetString("Valuta", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à VAT code.
        '''</summary>
        Friend ReadOnly Property VAT_code() As String
            Get
                Return ResourceManager.GetString("VAT_code", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Vat Type.
        '''</summary>
        Friend ReadOnly Property VAT_Type() As String
            Get
                Return ResourceManager.GetString("VAT_Type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Vehicle information.
        '''</summary>
        Friend ReadOnly Property Vehicle_information() As String
            Get
                Return ResourceManager.GetString("Vehicle_information", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Verify that the provided VATNumber is in the right format.Country.
        '''</summary>
        Friend ReadOnly Property Verify_that_the_provided_VATNu() As String
            Get
                Return ResourceManager.GetString("Verify_that_the_provided_VATNu", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à VIES Endpoint.
        '''</summary>
        Friend ReadOnly Property VIES_Endpoint() As String
            Get
                Return ResourceManager.GetString("VIES_Endpoint", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à VIN Number.
        '''</summary>
        Friend ReadOnly Property VIN_Number() As String
            Get
                Return ResourceManager.GetString("VIN_Number", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Weigh quantity.
        '''</summary>
        Friend ReadOnly Property Weigh_quantity() As String
            Get
                Return ResourceManager.GetString("Weigh_quantity", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Windows Printer Name.
        '''</summary>
        Friend ReadOnly Property Windows_Printer_Name() As String
            Get
                Return ResourceManager.GetString("Windows_Printer_Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Wiuse.
        '''</summary>
        Friend ReadOnly Property Wiuse() As String
            Get
                Return ResourceManager.GetString("Wiuse", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une chaîne localisée semblable à Wrong badgenumber.
        '''</summary>
        Friend ReadOnly Property Wrong_badgenumber() As String
            Get
                Return ResourceManager.GetString("Wrong_badgenumber", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
