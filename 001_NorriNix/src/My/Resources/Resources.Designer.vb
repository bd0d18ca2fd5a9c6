Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NorriNix.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property _Manual_changed_invoice_group() As String
            Get
                Return ResourceManager.GetString("_Manual_changed_invoice_group", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Unknown_invoice_group_Default() As String
            Get
                Return ResourceManager.GetString("_Unknown_invoice_group_Default", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Value() As String
            Get
                Return ResourceManager.GetString("_Value", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Add_details_when_creating_UBL() As String
            Get
                Return ResourceManager.GetString("Add_details_when_creating_UBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Add_order_lines_before_order_c() As String
            Get
                Return ResourceManager.GetString("Add_order_lines_before_order_c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Add_parameter_INV_PAR_INVOICET() As String
            Get
                Return ResourceManager.GetString("Add_parameter_INV_PAR_INVOICET", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Article_has_fix_price_This_pri() As String
            Get
                Return ResourceManager.GetString("Article_has_fix_price_This_pri", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Article_has_no_fix_price_Dynam() As String
            Get
                Return ResourceManager.GetString("Article_has_no_fix_price_Dynam", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Article_price_group_found() As String
            Get
                Return ResourceManager.GetString("Article_price_group_found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Calculated_value() As String
            Get
                Return ResourceManager.GetString("Calculated_value", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Centralize_Logging() As String
            Get
                Return ResourceManager.GetString("Centralize_Logging", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Check_if_directory_EmmptyFiles() As String
            Get
                Return ResourceManager.GetString("Check_if_directory_EmmptyFiles", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Check_invoice_group_for_the_sp() As String
            Get
                Return ResourceManager.GetString("Check_invoice_group_for_the_sp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Check_Relation_Info() As String
            Get
                Return ResourceManager.GetString("Check_Relation_Info", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Check_rights_or_check_database() As String
            Get
                Return ResourceManager.GetString("Check_rights_or_check_database", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Creation_of_new_invoice_subdir() As String
            Get
                Return ResourceManager.GetString("Creation_of_new_invoice_subdir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Credit_note_annex_template() As String
            Get
                Return ResourceManager.GetString("Credit_note_annex_template", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Credit_Note_number_format() As String
            Get
                Return ResourceManager.GetString("Credit_Note_number_format", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Credit_note_template() As String
            Get
                Return ResourceManager.GetString("Credit_note_template", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Difference_in_currency_between() As String
            Get
                Return ResourceManager.GetString("Difference_in_currency_between", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Documents_stored_in_this_locat() As String
            Get
                Return ResourceManager.GetString("Documents_stored_in_this_locat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Electronic_credit_note_annex_t() As String
            Get
                Return ResourceManager.GetString("Electronic_credit_note_annex_t", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Electronic_credit_note_templat() As String
            Get
                Return ResourceManager.GetString("Electronic_credit_note_templat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Electronic_invoice_annex_templ() As String
            Get
                Return ResourceManager.GetString("Electronic_invoice_annex_templ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Electronic_invoice_template() As String
            Get
                Return ResourceManager.GetString("Electronic_invoice_template", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email() As String
            Get
                Return ResourceManager.GetString("Email", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_address_for_the_own_docu() As String
            Get
                Return ResourceManager.GetString("Email_address_for_the_own_docu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_annex_only() As String
            Get
                Return ResourceManager.GetString("Email_annex_only", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_attachment_path() As String
            Get
                Return ResourceManager.GetString("Email_attachment_path", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_body() As String
            Get
                Return ResourceManager.GetString("Email_body", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_copy_BCC() As String
            Get
                Return ResourceManager.GetString("Email_copy_BCC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_copy_CC() As String
            Get
                Return ResourceManager.GetString("Email_copy_CC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_invoice_only() As String
            Get
                Return ResourceManager.GetString("Email_invoice_only", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_reply_to() As String
            Get
                Return ResourceManager.GetString("Email_reply_to", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_reply_to_address() As String
            Get
                Return ResourceManager.GetString("Email_reply_to_address", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_send_a_copy_to_address_i() As String
            Get
                Return ResourceManager.GetString("Email_send_a_copy_to_address_i", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_send_a_copy_to_address_i0() As String
            Get
                Return ResourceManager.GetString("Email_send_a_copy_to_address_i0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_subject() As String
            Get
                Return ResourceManager.GetString("Email_subject", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email_the_document() As String
            Get
                Return ResourceManager.GetString("Email_the_document", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exchange_Rate_used() As String
            Get
                Return ResourceManager.GetString("Exchange_Rate_used", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property File_location_of_the_invoice_t() As String
            Get
                Return ResourceManager.GetString("File_location_of_the_invoice_t", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property How_should_the_document_copy_f() As String
            Get
                Return ResourceManager.GetString("How_should_the_document_copy_f", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property If_fixed_price_is_required_ple() As String
            Get
                Return ResourceManager.GetString("If_fixed_price_is_required_ple", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property If_fixed_price_is_required_ple0() As String
            Get
                Return ResourceManager.GetString("If_fixed_price_is_required_ple0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_annex_template() As String
            Get
                Return ResourceManager.GetString("Invoice_annex_template", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_can_t_be_changed_anymo() As String
            Get
                Return ResourceManager.GetString("Invoice_can_t_be_changed_anymo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_group_found_for_specif() As String
            Get
                Return ResourceManager.GetString("Invoice_group_found_for_specif", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_number_format() As String
            Get
                Return ResourceManager.GetString("Invoice_number_format", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_template() As String
            Get
                Return ResourceManager.GetString("Invoice_template", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IS_Print_0_0_Email_1_1_NoActio() As String
            Get
                Return ResourceManager.GetString("IS_Print_0_0_Email_1_1_NoActio", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Issue_with_region_definition() As String
            Get
                Return ResourceManager.GetString("Issue_with_region_definition", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lock_invoice_after_publish() As String
            Get
                Return ResourceManager.GetString("Lock_invoice_after_publish", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Logging_will_be_centralized_in() As String
            Get
                Return ResourceManager.GetString("Logging_will_be_centralized_in", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_action() As String
            Get
                Return ResourceManager.GetString("No_action", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_active_purchase_version_fou() As String
            Get
                Return ResourceManager.GetString("No_active_purchase_version_fou", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_active_sales_version_found() As String
            Get
                Return ResourceManager.GetString("No_active_sales_version_found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_article_price_group_found() As String
            Get
                Return ResourceManager.GetString("No_article_price_group_found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_check_on_fix_price_Routine_() As String
            Get
                Return ResourceManager.GetString("No_check_on_fix_price_Routine_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_Int_article_code() As String
            Get
                Return ResourceManager.GetString("No_Int_article_code", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_invoice_group_found_for_spe() As String
            Get
                Return ResourceManager.GetString("No_invoice_group_found_for_spe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_order_detail_lines() As String
            Get
                Return ResourceManager.GetString("No_order_detail_lines", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_Purchase_price_found() As String
            Get
                Return ResourceManager.GetString("No_Purchase_price_found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_region_could_be_found_for_t() As String
            Get
                Return ResourceManager.GetString("No_region_could_be_found_for_t", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No_sales_price_found() As String
            Get
                Return ResourceManager.GetString("No_sales_price_found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property None() As String
            Get
                Return ResourceManager.GetString("None", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Order_discount_of() As String
            Get
                Return ResourceManager.GetString("Order_discount_of", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Own_document_copy_email_addres() As String
            Get
                Return ResourceManager.GetString("Own_document_copy_email_addres", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Own_document_copy_mode() As String
            Get
                Return ResourceManager.GetString("Own_document_copy_mode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Parameter_INV_PAR_INVOICETBL_i() As String
            Get
                Return ResourceManager.GetString("Parameter_INV_PAR_INVOICETBL_i", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Path_does_not_exist() As String
            Get
                Return ResourceManager.GetString("Path_does_not_exist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Path_to_export_invoice_to_does() As String
            Get
                Return ResourceManager.GetString("Path_to_export_invoice_to_does", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Path_to_Purchase_prices_not_fo() As String
            Get
                Return ResourceManager.GetString("Path_to_Purchase_prices_not_fo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Path_to_sales_price_not_found() As String
            Get
                Return ResourceManager.GetString("Path_to_sales_price_not_found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Path_to_the_reports_location() As String
            Get
                Return ResourceManager.GetString("Path_to_the_reports_location", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Please_add_region_in_property_() As String
            Get
                Return ResourceManager.GetString("Please_add_region_in_property_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Prevent_sending_mail_without_p() As String
            Get
                Return ResourceManager.GetString("Prevent_sending_mail_without_p", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Price_could_not_be_found_Repos() As String
            Get
                Return ResourceManager.GetString("Price_could_not_be_found_Repos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Print() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Print_annex_only() As String
            Get
                Return ResourceManager.GetString("Print_annex_only", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Print_invoice_only() As String
            Get
                Return ResourceManager.GetString("Print_invoice_only", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Print_the_document() As String
            Get
                Return ResourceManager.GetString("Print_the_document", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Proforma_annex_template() As String
            Get
                Return ResourceManager.GetString("Proforma_annex_template", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Proforma_template() As String
            Get
                Return ResourceManager.GetString("Proforma_template", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Protect_send_mail() As String
            Get
                Return ResourceManager.GetString("Protect_send_mail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Purchase_price_found_The_suppl() As String
            Get
                Return ResourceManager.GetString("Purchase_price_found_The_suppl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Region_Found() As String
            Get
                Return ResourceManager.GetString("Region_Found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Report_path() As String
            Get
                Return ResourceManager.GetString("Report_path", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sales_price_found() As String
            Get
                Return ResourceManager.GetString("Sales_price_found", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Select_an_inovice() As String
            Get
                Return ResourceManager.GetString("Select_an_inovice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Send_invoice_with_details() As String
            Get
                Return ResourceManager.GetString("Send_invoice_with_details", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_Enable_SSL() As String
            Get
                Return ResourceManager.GetString("SMTP_Enable_SSL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_enable_the_use_of_SSL_for() As String
            Get
                Return ResourceManager.GetString("SMTP_enable_the_use_of_SSL_for", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_host_address() As String
            Get
                Return ResourceManager.GetString("SMTP_host_address", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_host_address_or_IP() As String
            Get
                Return ResourceManager.GetString("SMTP_host_address_or_IP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_host_Port() As String
            Get
                Return ResourceManager.GetString("SMTP_host_Port", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_host_port_number() As String
            Get
                Return ResourceManager.GetString("SMTP_host_port_number", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_sender_email_address() As String
            Get
                Return ResourceManager.GetString("SMTP_sender_email_address", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_sender_email_address0() As String
            Get
                Return ResourceManager.GetString("SMTP_sender_email_address0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_user_account() As String
            Get
                Return ResourceManager.GetString("SMTP_user_account", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_user_account_for_logging_() As String
            Get
                Return ResourceManager.GetString("SMTP_user_account_for_logging_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_user_account_password() As String
            Get
                Return ResourceManager.GetString("SMTP_user_account_password", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMTP_user_account_password_for() As String
            Get
                Return ResourceManager.GetString("SMTP_user_account_password_for", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Table_INVCNLNK_not_found_in_em() As String
            Get
                Return ResourceManager.GetString("Table_INVCNLNK_not_found_in_em", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Table_INVINVDT2_not_found_in_e() As String
            Get
                Return ResourceManager.GetString("Table_INVINVDT2_not_found_in_e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Table_INVINVHD2_not_found_in_e() As String
            Get
                Return ResourceManager.GetString("Table_INVINVHD2_not_found_in_e", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Table_INVLOGAC_not_found_in_em() As String
            Get
                Return ResourceManager.GetString("Table_INVLOGAC_not_found_in_em", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Table_INVST00_not_found_in_emp() As String
            Get
                Return ResourceManager.GetString("Table_INVST00_not_found_in_emp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Table_INVTY00_not_found_in_emp() As String
            Get
                Return ResourceManager.GetString("Table_INVTY00_not_found_in_emp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_credit_not() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_credit_not", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_credit_not0() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_credit_not0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_electronic() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_electronic", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_electronic0() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_electronic0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_electronic1() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_electronic1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_electronic2() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_electronic2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_invoice_an() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_invoice_an", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_invoices() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_invoices", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_proforma_a() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_proforma_a", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Template_to_use_for_proforma_p() As String
            Get
                Return ResourceManager.GetString("Template_to_use_for_proforma_p", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property The_file_location_where_the_in() As String
            Get
                Return ResourceManager.GetString("The_file_location_where_the_in", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property There_was_no_invoice_selected_() As String
            Get
                Return ResourceManager.GetString("There_was_no_invoice_selected_", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property True_Centralized_False_Logging() As String
            Get
                Return ResourceManager.GetString("True_Centralized_False_Logging", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property True_Prevent_False_Do_not_prev() As String
            Get
                Return ResourceManager.GetString("True_Prevent_False_Do_not_prev", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property True_Use_False_Do_not_use_OGM() As String
            Get
                Return ResourceManager.GetString("True_Use_False_Do_not_use_OGM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Use_OGM_structure_on_invoices_() As String
            Get
                Return ResourceManager.GetString("Use_OGM_structure_on_invoices_", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
