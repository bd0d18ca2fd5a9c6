Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Public Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaDex.Resources", GetType(Resources).Assembly)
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
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Public ReadOnly Property _0_items() As String
            Get
                Return ResourceManager.GetString("_0_items", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _2_Letter_Country_code_ISO_316() As String
            Get
                Return ResourceManager.GetString("_2_Letter_Country_code_ISO_316", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _Add() As String
            Get
                Return ResourceManager.GetString("_Add", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _articles_added() As String
            Get
                Return ResourceManager.GetString("_articles_added", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _at_least_1_alphanumeric_chara() As String
            Get
                Return ResourceManager.GetString("_at_least_1_alphanumeric_chara", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _columns_found_3_expected() As String
            Get
                Return ResourceManager.GetString("_columns_found_3_expected", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _Date() As String
            Get
                Return ResourceManager.GetString("_Date", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _documents_loaded() As String
            Get
                Return ResourceManager.GetString("_documents_loaded", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _From() As String
            Get
                Return ResourceManager.GetString("_From", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _item_s_to_shopping_cart() As String
            Get
                Return ResourceManager.GetString("_item_s_to_shopping_cart", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _New() As String
            Get
                Return ResourceManager.GetString("_New", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _of() As String
            Get
                Return ResourceManager.GetString("_of", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _Order() As String
            Get
                Return ResourceManager.GetString("_Order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _Part_number_can_t_be_more_tha() As String
            Get
                Return ResourceManager.GetString("_Part_number_can_t_be_more_tha", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _Please_contact_supplier() As String
            Get
                Return ResourceManager.GetString("_Please_contact_supplier", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _Please_contact_supplier0() As String
            Get
                Return ResourceManager.GetString("_Please_contact_supplier0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _Please_contact_supplier1() As String
            Get
                Return ResourceManager.GetString("_Please_contact_supplier1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _print() As String
            Get
                Return ResourceManager.GetString("_print", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _To() As String
            Get
                Return ResourceManager.GetString("_To", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Activate_license() As String
            Get
                Return ResourceManager.GetString("Activate_license", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Activate_shopping_cart() As String
            Get
                Return ResourceManager.GetString("Activate_shopping_cart", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Activate_shopping_cart_to_add_() As String
            Get
                Return ResourceManager.GetString("Activate_shopping_cart_to_add_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Active_shopping_cart() As String
            Get
                Return ResourceManager.GetString("Active_shopping_cart", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Add_articles_by_article_code() As String
            Get
                Return ResourceManager.GetString("Add_articles_by_article_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Add_image() As String
            Get
                Return ResourceManager.GetString("Add_image", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Addition() As String
            Get
                Return ResourceManager.GetString("Addition", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Address() As String
            Get
                Return ResourceManager.GetString("Address", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Admin_modus() As String
            Get
                Return ResourceManager.GetString("Admin_modus", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property All() As String
            Get
                Return ResourceManager.GetString("All", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property All_prices_are_up_to_date() As String
            Get
                Return ResourceManager.GetString("All_prices_are_up_to_date", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property All_questions() As String
            Get
                Return ResourceManager.GetString("All_questions", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property RenleTor_order() As String
            Get
                Return ResourceManager.GetString("RenleTor_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property APF_does_not_supply_articles_f() As String
            Get
                Return ResourceManager.GetString("APF_does_not_supply_articles_f", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property APF_does_not_supply_for_the_br() As String
            Get
                Return ResourceManager.GetString("APF_does_not_supply_for_the_br", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Apply() As String
            Get
                Return ResourceManager.GetString("Apply", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Are_you_sure_you_want_to_delet() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_want_to_delet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Are_you_sure_you_want_to_delet0() As String
            Get
                Return ResourceManager.GetString("Are_you_sure_you_want_to_delet0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article() As String
            Get
                Return ResourceManager.GetString("Article", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_code() As String
            Get
                Return ResourceManager.GetString("Article_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_name() As String
            Get
                Return ResourceManager.GetString("Article_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_on_demand() As String
            Get
                Return ResourceManager.GetString("Article_on_demand", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_on_demand0() As String
            Get
                Return ResourceManager.GetString("Article_on_demand0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_to_be_discontinued() As String
            Get
                Return ResourceManager.GetString("Article_to_be_discontinued", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Articles_can_not_be_delivered() As String
            Get
                Return ResourceManager.GetString("Articles_can_not_be_delivered", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Articles_in_unit() As String
            Get
                Return ResourceManager.GetString("Articles_in_unit", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Automatic_update_failed_Please() As String
            Get
                Return ResourceManager.GetString("Automatic_update_failed_Please", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Automatic_update_failed_Please0() As String
            Get
                Return ResourceManager.GetString("Automatic_update_failed_Please0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Back() As String
            Get
                Return ResourceManager.GetString("Back", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Backorder() As String
            Get
                Return ResourceManager.GetString("Backorder", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Bentley_Lamborghini_and_Masera() As String
            Get
                Return ResourceManager.GetString("Bentley_Lamborghini_and_Masera", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Brand() As String
            Get
                Return ResourceManager.GetString("Brand", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Can_t_run_without_a_valid_lice() As String
            Get
                Return ResourceManager.GetString("Can_t_run_without_a_valid_lice", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Can_t_save_to_a_file_that_is_o() As String
            Get
                Return ResourceManager.GetString("Can_t_save_to_a_file_that_is_o", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Cancel() As String
            Get
                Return ResourceManager.GetString("Cancel", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Cancel0() As String
            Get
                Return ResourceManager.GetString("Cancel0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Cancel1() As String
            Get
                Return ResourceManager.GetString("Cancel1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Cannot_be_empty() As String
            Get
                Return ResourceManager.GetString("Cannot_be_empty", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Categories() As String
            Get
                Return ResourceManager.GetString("Categories", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Central_stock() As String
            Get
                Return ResourceManager.GetString("Central_stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Change_license() As String
            Get
                Return ResourceManager.GetString("Change_license", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Checking_prices() As String
            Get
                Return ResourceManager.GetString("Checking_prices", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Clear_shopping_carts() As String
            Get
                Return ResourceManager.GetString("Clear_shopping_carts", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Click_me_to_open_guide() As String
            Get
                Return ResourceManager.GetString("Click_me_to_open_guide", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Client_modus() As String
            Get
                Return ResourceManager.GetString("Client_modus", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property ColumnOne() As String
            Get
                Return ResourceManager.GetString("ColumnOne", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Comment() As String
            Get
                Return ResourceManager.GetString("Comment", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Company_validated() As String
            Get
                Return ResourceManager.GetString("Company_validated", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Contains_invalid_character() As String
            Get
                Return ResourceManager.GetString("Contains_invalid_character", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Corrupted_license_file_found() As String
            Get
                Return ResourceManager.GetString("Corrupted_license_file_found", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Country() As String
            Get
                Return ResourceManager.GetString("Country", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Create_order() As String
            Get
                Return ResourceManager.GetString("Create_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Create_shopping_cart() As String
            Get
                Return ResourceManager.GetString("Create_shopping_cart", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CreationDate() As String
            Get
                Return ResourceManager.GetString("CreationDate", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Default_printer() As String
            Get
                Return ResourceManager.GetString("Default_printer", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Delete_all_shopping_carts() As String
            Get
                Return ResourceManager.GetString("Delete_all_shopping_carts", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Delivery_address() As String
            Get
                Return ResourceManager.GetString("Delivery_address", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return ResourceManager.GetString("Description", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_1() As String
            Get
                Return ResourceManager.GetString("Description_1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_2() As String
            Get
                Return ResourceManager.GetString("Description_2", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description0() As String
            Get
                Return ResourceManager.GetString("Description0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Details_of_order_with_Id() As String
            Get
                Return ResourceManager.GetString("Details_of_order_with_Id", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Device_name() As String
            Get
                Return ResourceManager.GetString("Device_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Difference_between_start_and_e() As String
            Get
                Return ResourceManager.GetString("Difference_between_start_and_e", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Difference_between_start_and_e0() As String
            Get
                Return ResourceManager.GetString("Difference_between_start_and_e0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Discount() As String
            Get
                Return ResourceManager.GetString("Discount", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Discount0() As String
            Get
                Return ResourceManager.GetString("Discount0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Document_s() As String
            Get
                Return ResourceManager.GetString("Document_s", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Documents() As String
            Get
                Return ResourceManager.GetString("Documents", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Documents_from() As String
            Get
                Return ResourceManager.GetString("Documents_from", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Documents_location() As String
            Get
                Return ResourceManager.GetString("Documents_location", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Download() As String
            Get
                Return ResourceManager.GetString("Download", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Download_finished() As String
            Get
                Return ResourceManager.GetString("Download_finished", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Download_price_list() As String
            Get
                Return ResourceManager.GetString("Download_price_list", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Download_request_template() As String
            Get
                Return ResourceManager.GetString("Download_request_template", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Download0() As String
            Get
                Return ResourceManager.GetString("Download0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Downloading() As String
            Get
                Return ResourceManager.GetString("Downloading", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Downloading_new_version() As String
            Get
                Return ResourceManager.GetString("Downloading_new_version", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Enter_at_least_1_alphanumeric_() As String
            Get
                Return ResourceManager.GetString("Enter_at_least_1_alphanumeric_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Enter_search_term() As String
            Get
                Return ResourceManager.GetString("Enter_search_term", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Enter_shopping_cart_name() As String
            Get
                Return ResourceManager.GetString("Enter_shopping_cart_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Enter_shopping_cart_name0() As String
            Get
                Return ResourceManager.GetString("Enter_shopping_cart_name0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Enter_VIN_number() As String
            Get
                Return ResourceManager.GetString("Enter_VIN_number", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Estimated_delivery() As String
            Get
                Return ResourceManager.GetString("Estimated_delivery", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Estimated_delivery_time() As String
            Get
                Return ResourceManager.GetString("Estimated_delivery_time", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Existing() As String
            Get
                Return ResourceManager.GetString("Existing", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Existing_shopping_cart() As String
            Get
                Return ResourceManager.GetString("Existing_shopping_cart", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Export_prices() As String
            Get
                Return ResourceManager.GetString("Export_prices", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Failed() As String
            Get
                Return ResourceManager.GetString("Failed", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Failed_to_request_license_file() As String
            Get
                Return ResourceManager.GetString("Failed_to_request_license_file", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Failed_to_send_order() As String
            Get
                Return ResourceManager.GetString("Failed_to_send_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property File_must_be_a_text_file_xltx() As String
            Get
                Return ResourceManager.GetString("File_must_be_a_text_file_xltx", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Filename_cannot_be_empty() As String
            Get
                Return ResourceManager.GetString("Filename_cannot_be_empty", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Filepath_for_new_logo_does_not() As String
            Get
                Return ResourceManager.GetString("Filepath_for_new_logo_does_not", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Filter() As String
            Get
                Return ResourceManager.GetString("Filter", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Filters() As String
            Get
                Return ResourceManager.GetString("Filters", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Find_article_by_article_name() As String
            Get
                Return ResourceManager.GetString("Find_article_by_article_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Find_articles_by_model() As String
            Get
                Return ResourceManager.GetString("Find_articles_by_model", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Find_articles_by_VIN() As String
            Get
                Return ResourceManager.GetString("Find_articles_by_VIN", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Find_articles_by_VIN_or_licens() As String
            Get
                Return ResourceManager.GetString("Find_articles_by_VIN_or_licens", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Fit_one_full_page_to_window() As String
            Get
                Return ResourceManager.GetString("Fit_one_full_page_to_window", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Fit_to_window_width_and_enable() As String
            Get
                Return ResourceManager.GetString("Fit_to_window_width_and_enable", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property fldCode() As String
            Get
                Return ResourceManager.GetString("fldCode", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property for_amount_positive_integer_ex() As String
            Get
                Return ResourceManager.GetString("for_amount_positive_integer_ex", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Found_article() As String
            Get
                Return ResourceManager.GetString("Found_article", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Generate_request_code() As String
            Get
                Return ResourceManager.GetString("Generate_request_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Given_part_number_was_not_foun() As String
            Get
                Return ResourceManager.GetString("Given_part_number_was_not_foun", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Graphic_with_text() As String
            Get
                Return ResourceManager.GetString("Graphic_with_text", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Home() As String
            Get
                Return ResourceManager.GetString("Home", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Home0() As String
            Get
                Return ResourceManager.GetString("Home0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Home1() As String
            Get
                Return ResourceManager.GetString("Home1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Image_for_article() As String
            Get
                Return ResourceManager.GetString("Image_for_article", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Images() As String
            Get
                Return ResourceManager.GetString("Images", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property In_handling() As String
            Get
                Return ResourceManager.GetString("In_handling", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property In_preparation() As String
            Get
                Return ResourceManager.GetString("In_preparation", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Incorrect_file_format_please_u() As String
            Get
                Return ResourceManager.GetString("Incorrect_file_format_please_u", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Insufficient_information_found() As String
            Get
                Return ResourceManager.GetString("Insufficient_information_found", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Insufficient_information_found0() As String
            Get
                Return ResourceManager.GetString("Insufficient_information_found0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_amount_of_columns_on_l() As String
            Get
                Return ResourceManager.GetString("Invalid_amount_of_columns_on_l", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_character_found_on_lin() As String
            Get
                Return ResourceManager.GetString("Invalid_character_found_on_lin", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_license() As String
            Get
                Return ResourceManager.GetString("Invalid_license", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_license_file() As String
            Get
                Return ResourceManager.GetString("Invalid_license_file", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_part_number_on_line() As String
            Get
                Return ResourceManager.GetString("Invalid_part_number_on_line", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_path() As String
            Get
                Return ResourceManager.GetString("Invalid_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_path_selected() As String
            Get
                Return ResourceManager.GetString("Invalid_path_selected", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invalid_VAT_number() As String
            Get
                Return ResourceManager.GetString("Invalid_VAT_number", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invoices() As String
            Get
                Return ResourceManager.GetString("Invoices", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property IS_Attaching_images_to_order_0() As String
            Get
                Return ResourceManager.GetString("IS_Attaching_images_to_order_0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property IS_Download_failed_for_0_error() As String
            Get
                Return ResourceManager.GetString("IS_Download_failed_for_0_error", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property IS_Download_finished_you_can_f() As String
            Get
                Return ResourceManager.GetString("IS_Download_finished_you_can_f", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property IS_Downloading_0_pricelist() As String
            Get
                Return ResourceManager.GetString("IS_Downloading_0_pricelist", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property IS_Failed_to_attach_images_to_() As String
            Get
                Return ResourceManager.GetString("IS_Failed_to_attach_images_to_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property IS_This_platform_no_longer_sup() As String
            Get
                Return ResourceManager.GetString("IS_This_platform_no_longer_sup", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Last() As String
            Get
                Return ResourceManager.GetString("Last", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Latest_version() As String
            Get
                Return ResourceManager.GetString("Latest_version", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property License_management() As String
            Get
                Return ResourceManager.GetString("License_management", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property License_validated() As String
            Get
                Return ResourceManager.GetString("License_validated", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Load_License() As String
            Get
                Return ResourceManager.GetString("Load_License", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Loading_brands() As String
            Get
                Return ResourceManager.GetString("Loading_brands", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Loading_files() As String
            Get
                Return ResourceManager.GetString("Loading_files", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Loading_shopping_carts() As String
            Get
                Return ResourceManager.GetString("Loading_shopping_carts", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Local_stock() As String
            Get
                Return ResourceManager.GetString("Local_stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Log() As String
            Get
                Return ResourceManager.GetString("Log", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Log0() As String
            Get
                Return ResourceManager.GetString("Log0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Log1() As String
            Get
                Return ResourceManager.GetString("Log1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Main_window() As String
            Get
                Return ResourceManager.GetString("Main_window", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Message() As String
            Get
                Return ResourceManager.GetString("Message", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Messages() As String
            Get
                Return ResourceManager.GetString("Messages", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Messages_from() As String
            Get
                Return ResourceManager.GetString("Messages_from", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Minimize() As String
            Get
                Return ResourceManager.GetString("Minimize", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Model() As String
            Get
                Return ResourceManager.GetString("Model", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Model0() As String
            Get
                Return ResourceManager.GetString("Model0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Name_can_not_be_empty() As String
            Get
                Return ResourceManager.GetString("Name_can_not_be_empty", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Name_contains() As String
            Get
                Return ResourceManager.GetString("Name_contains", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Name_contains_invalid_characte() As String
            Get
                Return ResourceManager.GetString("Name_contains_invalid_characte", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Name0() As String
            Get
                Return ResourceManager.GetString("Name0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Name1() As String
            Get
                Return ResourceManager.GetString("Name1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property New_prices() As String
            Get
                Return ResourceManager.GetString("New_prices", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property New_shopping_cart() As String
            Get
                Return ResourceManager.GetString("New_shopping_cart", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property New_Shopping_cart0() As String
            Get
                Return ResourceManager.GetString("New_Shopping_cart0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property New_Shopping_cart1() As String
            Get
                Return ResourceManager.GetString("New_Shopping_cart1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property New_version_avaialble() As String
            Get
                Return ResourceManager.GetString("New_version_avaialble", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property New_version_available() As String
            Get
                Return ResourceManager.GetString("New_version_available", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property New_version_available_Would_yo() As String
            Get
                Return ResourceManager.GetString("New_version_available_Would_yo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Next_page() As String
            Get
                Return ResourceManager.GetString("Next_page", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No() As String
            Get
                Return ResourceManager.GetString("No", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_article_found() As String
            Get
                Return ResourceManager.GetString("No_article_found", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_longer_supplied_by_manufact() As String
            Get
                Return ResourceManager.GetString("No_longer_supplied_by_manufact", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_price_information_found_for() As String
            Get
                Return ResourceManager.GetString("No_price_information_found_for", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_pricelists_available() As String
            Get
                Return ResourceManager.GetString("No_pricelists_available", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_pricing_information_found() As String
            Get
                Return ResourceManager.GetString("No_pricing_information_found", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_pricing_information_found_f() As String
            Get
                Return ResourceManager.GetString("No_pricing_information_found_f", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_stock() As String
            Get
                Return ResourceManager.GetString("No_stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Normal() As String
            Get
                Return ResourceManager.GetString("Normal", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Not_available() As String
            Get
                Return ResourceManager.GetString("Not_available", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Not_supplied_individually() As String
            Get
                Return ResourceManager.GetString("Not_supplied_individually", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Number() As String
            Get
                Return ResourceManager.GetString("Number", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property OEM() As String
            Get
                Return ResourceManager.GetString("OEM", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property OK() As String
            Get
                Return ResourceManager.GetString("OK", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property On_demand() As String
            Get
                Return ResourceManager.GetString("On_demand", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Only_supplied_in_parts_list() As String
            Get
                Return ResourceManager.GetString("Only_supplied_in_parts_list", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_contains_unavailable_art() As String
            Get
                Return ResourceManager.GetString("Order_contains_unavailable_art", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_has_received_id() As String
            Get
                Return ResourceManager.GetString("Order_has_received_id", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_information() As String
            Get
                Return ResourceManager.GetString("Order_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_lines() As String
            Get
                Return ResourceManager.GetString("Order_lines", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_overview() As String
            Get
                Return ResourceManager.GetString("Order_overview", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_overview0() As String
            Get
                Return ResourceManager.GetString("Order_overview0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_overview1() As String
            Get
                Return ResourceManager.GetString("Order_overview1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_reference() As String
            Get
                Return ResourceManager.GetString("Order_reference", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_reference_cannot_be_empt() As String
            Get
                Return ResourceManager.GetString("Order_reference_cannot_be_empt", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_status() As String
            Get
                Return ResourceManager.GetString("Order_status", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Order_was_received_succesfully() As String
            Get
                Return ResourceManager.GetString("Order_was_received_succesfully", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Orderrequest_received() As String
            Get
                Return ResourceManager.GetString("Orderrequest_received", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Orders() As String
            Get
                Return ResourceManager.GetString("Orders", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Orders_can_t_contain_more_than() As String
            Get
                Return ResourceManager.GetString("Orders_can_t_contain_more_than", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Other() As String
            Get
                Return ResourceManager.GetString("Other", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Outgoing_communication_is_bloc() As String
            Get
                Return ResourceManager.GetString("Outgoing_communication_is_bloc", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Overview() As String
            Get
                Return ResourceManager.GetString("Overview", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Pan() As String
            Get
                Return ResourceManager.GetString("Pan", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Period() As String
            Get
                Return ResourceManager.GetString("Period", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Please_fill_in_brand_and_artic() As String
            Get
                Return ResourceManager.GetString("Please_fill_in_brand_and_artic", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Postal_code() As String
            Get
                Return ResourceManager.GetString("Postal_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Preferred_delivery_date() As String
            Get
                Return ResourceManager.GetString("Preferred_delivery_date", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Preffered_delivery_date_is_not() As String
            Get
                Return ResourceManager.GetString("Preffered_delivery_date_is_not", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Prepare_order() As String
            Get
                Return ResourceManager.GetString("Prepare_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Previous_page() As String
            Get
                Return ResourceManager.GetString("Previous_page", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price() As String
            Get
                Return ResourceManager.GetString("Price", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_lists() As String
            Get
                Return ResourceManager.GetString("Price_lists", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_lists_are_currently_unav() As String
            Get
                Return ResourceManager.GetString("Price_lists_are_currently_unav", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_lists0() As String
            Get
                Return ResourceManager.GetString("Price_lists0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_on_demand() As String
            Get
                Return ResourceManager.GetString("Price_on_demand", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_per_unit() As String
            Get
                Return ResourceManager.GetString("Price_per_unit", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_request() As String
            Get
                Return ResourceManager.GetString("Price_request", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_request_must_be_a_tab_de() As String
            Get
                Return ResourceManager.GetString("Price_request_must_be_a_tab_de", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_request_successful() As String
            Get
                Return ResourceManager.GetString("Price_request_successful", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price_updates() As String
            Get
                Return ResourceManager.GetString("Price_updates", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Price0() As String
            Get
                Return ResourceManager.GetString("Price0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Prices() As String
            Get
                Return ResourceManager.GetString("Prices", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Prices_in_your_baskets_have_ch() As String
            Get
                Return ResourceManager.GetString("Prices_in_your_baskets_have_ch", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Print() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Printer_name() As String
            Get
                Return ResourceManager.GetString("Printer_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Program_info() As String
            Get
                Return ResourceManager.GetString("Program_info", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Pseudo_article() As String
            Get
                Return ResourceManager.GetString("Pseudo_article", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purch() As String
            Get
                Return ResourceManager.GetString("Purch", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purch0() As String
            Get
                Return ResourceManager.GetString("Purch0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purch1() As String
            Get
                Return ResourceManager.GetString("Purch1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purchase() As String
            Get
                Return ResourceManager.GetString("Purchase", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purchase_Price() As String
            Get
                Return ResourceManager.GetString("Purchase_Price", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purchase0() As String
            Get
                Return ResourceManager.GetString("Purchase0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Qty() As String
            Get
                Return ResourceManager.GetString("Qty", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Quantity() As String
            Get
                Return ResourceManager.GetString("Quantity", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Quantity_ordered() As String
            Get
                Return ResourceManager.GetString("Quantity_ordered", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Questions() As String
            Get
                Return ResourceManager.GetString("Questions", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Ready() As String
            Get
                Return ResourceManager.GetString("Ready", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Reference() As String
            Get
                Return ResourceManager.GetString("Reference", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Reference_can_not_be_empty() As String
            Get
                Return ResourceManager.GetString("Reference_can_not_be_empty", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Reference_contains_invalid_cha() As String
            Get
                Return ResourceManager.GetString("Reference_contains_invalid_cha", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Reference0() As String
            Get
                Return ResourceManager.GetString("Reference0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Refresh() As String
            Get
                Return ResourceManager.GetString("Refresh", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Request() As String
            Get
                Return ResourceManager.GetString("Request", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Request_Code() As String
            Get
                Return ResourceManager.GetString("Request_Code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Request_license() As String
            Get
                Return ResourceManager.GetString("Request_license", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property res() As String
            Get
                Return ResourceManager.GetString("res", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property res0() As String
            Get
                Return ResourceManager.GetString("res0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Restart_now() As String
            Get
                Return ResourceManager.GetString("Restart_now", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property restarting() As String
            Get
                Return ResourceManager.GetString("restarting", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Retail() As String
            Get
                Return ResourceManager.GetString("Retail", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Retail0() As String
            Get
                Return ResourceManager.GetString("Retail0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Rotate_clockwise() As String
            Get
                Return ResourceManager.GetString("Rotate_clockwise", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Rotate_counterclockwise() As String
            Get
                Return ResourceManager.GetString("Rotate_counterclockwise", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Save_to() As String
            Get
                Return ResourceManager.GetString("Save_to", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Scrap_value() As String
            Get
                Return ResourceManager.GetString("Scrap_value", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Search() As String
            Get
                Return ResourceManager.GetString("Search", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Search_platform_is_currently_u() As String
            Get
                Return ResourceManager.GetString("Search_platform_is_currently_u", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Searching_by_license_plate_is_() As String
            Get
                Return ResourceManager.GetString("Searching_by_license_plate_is_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_brand() As String
            Get
                Return ResourceManager.GetString("Select_brand", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_or_create_a_shopping_ca() As String
            Get
                Return ResourceManager.GetString("Select_or_create_a_shopping_ca", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_request_file() As String
            Get
                Return ResourceManager.GetString("Select_request_file", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_shopping_cart_for_artic() As String
            Get
                Return ResourceManager.GetString("Select_shopping_cart_for_artic", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Selected_license_is_no_longer_() As String
            Get
                Return ResourceManager.GetString("Selected_license_is_no_longer_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Selected_unit() As String
            Get
                Return ResourceManager.GetString("Selected_unit", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Sending_order() As String
            Get
                Return ResourceManager.GetString("Sending_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Set_as_active_shopping_cart() As String
            Get
                Return ResourceManager.GetString("Set_as_active_shopping_cart", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Set_as_active_shopping_cart0() As String
            Get
                Return ResourceManager.GetString("Set_as_active_shopping_cart0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Set_as_default_printer() As String
            Get
                Return ResourceManager.GetString("Set_as_default_printer", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Settings() As String
            Get
                Return ResourceManager.GetString("Settings", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Shipped() As String
            Get
                Return ResourceManager.GetString("Shipped", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Shopping_cart_can_t_have_more_() As String
            Get
                Return ResourceManager.GetString("Shopping_cart_can_t_have_more_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Shopping_carts() As String
            Get
                Return ResourceManager.GetString("Shopping_carts", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Shopping_carts_can_t_have_more() As String
            Get
                Return ResourceManager.GetString("Shopping_carts_can_t_have_more", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Show_popup_on_succesfull_order() As String
            Get
                Return ResourceManager.GetString("Show_popup_on_succesfull_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Something_went_wrong_please_co() As String
            Get
                Return ResourceManager.GetString("Something_went_wrong_please_co", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Something_went_wrong_retrievin() As String
            Get
                Return ResourceManager.GetString("Something_went_wrong_retrievin", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Something_went_wrong_trying_to() As String
            Get
                Return ResourceManager.GetString("Something_went_wrong_trying_to", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Something_went_wrong_trying_to0() As String
            Get
                Return ResourceManager.GetString("Something_went_wrong_trying_to0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Something_went_wrong_trying_to1() As String
            Get
                Return ResourceManager.GetString("Something_went_wrong_trying_to1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Something_went_wrong_trying_to2() As String
            Get
                Return ResourceManager.GetString("Something_went_wrong_trying_to2", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Something_went_wrong_trying_to3() As String
            Get
                Return ResourceManager.GetString("Something_went_wrong_trying_to3", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Startup_language() As String
            Get
                Return ResourceManager.GetString("Startup_language", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Startup_modus() As String
            Get
                Return ResourceManager.GetString("Startup_modus", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Street_name() As String
            Get
                Return ResourceManager.GetString("Street_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Succesfully_added_article_to_b() As String
            Get
                Return ResourceManager.GetString("Succesfully_added_article_to_b", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Succesfully_placed_order_with_() As String
            Get
                Return ResourceManager.GetString("Succesfully_placed_order_with_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Successfully_added() As String
            Get
                Return ResourceManager.GetString("Successfully_added", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Successfully_added_item_to_sho() As String
            Get
                Return ResourceManager.GetString("Successfully_added_item_to_sho", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Successfully_attached_images_t() As String
            Get
                Return ResourceManager.GetString("Successfully_attached_images_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Successfully_found_article() As String
            Get
                Return ResourceManager.GetString("Successfully_found_article", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Successfully_saved_new_referen() As String
            Get
                Return ResourceManager.GetString("Successfully_saved_new_referen", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Successfully_saved_New_WACS_Re() As String
            Get
                Return ResourceManager.GetString("Successfully_saved_New_WACS_Re", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Supplier_stock() As String
            Get
                Return ResourceManager.GetString("Supplier_stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Text_Selection() As String
            Get
                Return ResourceManager.GetString("Text_Selection", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_server_is_currently_under_() As String
            Get
                Return ResourceManager.GetString("The_server_is_currently_under_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property There_are_no_price_lists_avail() As String
            Get
                Return ResourceManager.GetString("There_are_no_price_lists_avail", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property This_license_is_for_a_differen() As String
            Get
                Return ResourceManager.GetString("This_license_is_for_a_differen", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Title_contains() As String
            Get
                Return ResourceManager.GetString("Title_contains", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property To_be_discontinued() As String
            Get
                Return ResourceManager.GetString("To_be_discontinued", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property To_request_a_license_send_an_e() As String
            Get
                Return ResourceManager.GetString("To_request_a_license_send_an_e", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Total() As String
            Get
                Return ResourceManager.GetString("Total", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Total_price() As String
            Get
                Return ResourceManager.GetString("Total_price", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Total_purchase() As String
            Get
                Return ResourceManager.GetString("Total_purchase", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Total0() As String
            Get
                Return ResourceManager.GetString("Total0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Type() As String
            Get
                Return ResourceManager.GetString("Type", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Unable_to_check_for_new_versio() As String
            Get
                Return ResourceManager.GetString("Unable_to_check_for_new_versio", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Unable_to_start_application() As String
            Get
                Return ResourceManager.GetString("Unable_to_start_application", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Unavailable_cannot_be_ordered() As String
            Get
                Return ResourceManager.GetString("Unavailable_cannot_be_ordered", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Units() As String
            Get
                Return ResourceManager.GetString("Units", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Unknown() As String
            Get
                Return ResourceManager.GetString("Unknown", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Unknown_brand_on_line() As String
            Get
                Return ResourceManager.GetString("Unknown_brand_on_line", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Unknown_vehicle_identification() As String
            Get
                Return ResourceManager.GetString("Unknown_vehicle_identification", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Unknoxn_error_occured_trying_t() As String
            Get
                Return ResourceManager.GetString("Unknoxn_error_occured_trying_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Upload_logo() As String
            Get
                Return ResourceManager.GetString("Upload_logo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Use_different_address() As String
            Get
                Return ResourceManager.GetString("Use_different_address", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Use_the_template_in_excel_and_() As String
            Get
                Return ResourceManager.GetString("Use_the_template_in_excel_and_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property User_name() As String
            Get
                Return ResourceManager.GetString("User_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property VAT_code_Country_Request_code() As String
            Get
                Return ResourceManager.GetString("VAT_code_Country_Request_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property VAT_code_Country_Request_code0() As String
            Get
                Return ResourceManager.GetString("VAT_code_Country_Request_code0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property VAT_number() As String
            Get
                Return ResourceManager.GetString("VAT_number", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Village() As String
            Get
                Return ResourceManager.GetString("Village", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property VIN() As String
            Get
                Return ResourceManager.GetString("VIN", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property VIN_or_license_plate() As String
            Get
                Return ResourceManager.GetString("VIN_or_license_plate", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property VIN_or_License_plate_must_cont() As String
            Get
                Return ResourceManager.GetString("VIN_or_License_plate_must_cont", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property WACS_Reference() As String
            Get
                Return ResourceManager.GetString("WACS_Reference", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property WACS_reference0() As String
            Get
                Return ResourceManager.GetString("WACS_reference0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property WACSReference_can_not_be_empty() As String
            Get
                Return ResourceManager.GetString("WACSReference_can_not_be_empty", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property WACSReference_contains_invalid() As String
            Get
                Return ResourceManager.GetString("WACSReference_contains_invalid", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property working_day() As String
            Get
                Return ResourceManager.GetString("working_day", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property working_days() As String
            Get
                Return ResourceManager.GetString("working_days", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Yes() As String
            Get
                Return ResourceManager.GetString("Yes", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_already_ordered_this_shopp() As String
            Get
                Return ResourceManager.GetString("You_already_ordered_this_shopp", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_are_not_allowed_to_save_do() As String
            Get
                Return ResourceManager.GetString("You_are_not_allowed_to_save_do", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_can_no_longer_stall_this_u() As String
            Get
                Return ResourceManager.GetString("You_can_no_longer_stall_this_u", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_can_t_order_an_on_demand_a() As String
            Get
                Return ResourceManager.GetString("You_can_t_order_an_on_demand_a", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_Do_Not_have_access_To_this() As String
            Get
                Return ResourceManager.GetString("You_Do_Not_have_access_To_this", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_have_no_active_shopping_ca() As String
            Get
                Return ResourceManager.GetString("You_have_no_active_shopping_ca", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_have_to_restart_to_change_() As String
            Get
                Return ResourceManager.GetString("You_have_to_restart_to_change_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_must_enter_an_article_code() As String
            Get
                Return ResourceManager.GetString("You_must_enter_an_article_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_must_have_an_active_shoppi() As String
            Get
                Return ResourceManager.GetString("You_must_have_an_active_shoppi", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_must_have_an_active_shoppi0() As String
            Get
                Return ResourceManager.GetString("You_must_have_an_active_shoppi0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_must_select_a_brand() As String
            Get
                Return ResourceManager.GetString("You_must_select_a_brand", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_need_a_License_to_run_the_() As String
            Get
                Return ResourceManager.GetString("You_need_a_License_to_run_the_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_need_an_active_shopping_ca() As String
            Get
                Return ResourceManager.GetString("You_need_an_active_shopping_ca", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_need_at_least_1_item_in_yo() As String
            Get
                Return ResourceManager.GetString("You_need_at_least_1_item_in_yo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_need_at_least_one_article_() As String
            Get
                Return ResourceManager.GetString("You_need_at_least_one_article_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_need_to_enter_an_article_n() As String
            Get
                Return ResourceManager.GetString("You_need_to_enter_an_article_n", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property You_need_to_select_a_brand_to_() As String
            Get
                Return ResourceManager.GetString("You_need_to_select_a_brand_to_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Your_license_file_is_being_sen() As String
            Get
                Return ResourceManager.GetString("Your_license_file_is_being_sen", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Your_personalised_logo_was_not() As String
            Get
                Return ResourceManager.GetString("Your_personalised_logo_was_not", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Your_price() As String
            Get
                Return ResourceManager.GetString("Your_price", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Your_shopping_cart_can_t_conta() As String
            Get
                Return ResourceManager.GetString("Your_shopping_cart_can_t_conta", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Your_shopping_carts_were_corru() As String
            Get
                Return ResourceManager.GetString("Your_shopping_carts_were_corru", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property YUASA_batteries() As String
            Get
                Return ResourceManager.GetString("YUASA_batteries", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Yuasa_batteries0() As String
            Get
                Return ResourceManager.GetString("Yuasa_batteries0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Zoom_in() As String
            Get
                Return ResourceManager.GetString("Zoom_in", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Zoom_out() As String
            Get
                Return ResourceManager.GetString("Zoom_out", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
