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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BriteVex.Resources", GetType(Resources).Assembly)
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

        Public ReadOnly Property _01_Cool_down_pipes_sec() As String
            Get
                Return ResourceManager.GetString("_01_Cool_down_pipes_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _02_Steam_sec() As String
            Get
                Return ResourceManager.GetString("_02_Steam_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _03_Step_1_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_03_Step_1_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _04_Step_1_Product() As String
            Get
                Return ResourceManager.GetString("_04_Step_1_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _05_Step_1_Time_sec() As String
            Get
                Return ResourceManager.GetString("_05_Step_1_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _06_Step_1_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_06_Step_1_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _07_Step_2_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_07_Step_2_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _08_Step_2_Product() As String
            Get
                Return ResourceManager.GetString("_08_Step_2_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _09_Step_2_Time_sec() As String
            Get
                Return ResourceManager.GetString("_09_Step_2_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _10_Step_2_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_10_Step_2_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _11_Step_3_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_11_Step_3_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _12_Step_3_Product() As String
            Get
                Return ResourceManager.GetString("_12_Step_3_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _13_Step_3_Time_sec() As String
            Get
                Return ResourceManager.GetString("_13_Step_3_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _14_Step_3_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_14_Step_3_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _15_Step_4_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_15_Step_4_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _16_Step_4_Product() As String
            Get
                Return ResourceManager.GetString("_16_Step_4_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _17_Step_4_Time_sec() As String
            Get
                Return ResourceManager.GetString("_17_Step_4_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _18_Step_4_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_18_Step_4_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _19_Step_5_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_19_Step_5_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _20_Step_5_Product() As String
            Get
                Return ResourceManager.GetString("_20_Step_5_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _21_Step_5_Time_sec() As String
            Get
                Return ResourceManager.GetString("_21_Step_5_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _22_Step_5_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_22_Step_5_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _23_Step_6_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_23_Step_6_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _24_Step_6_Product() As String
            Get
                Return ResourceManager.GetString("_24_Step_6_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _25_Step_6_Time_sec() As String
            Get
                Return ResourceManager.GetString("_25_Step_6_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _26_Step_6_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_26_Step_6_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _27_Step_7_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_27_Step_7_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _28_Step_7_Product() As String
            Get
                Return ResourceManager.GetString("_28_Step_7_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _29_Step_7_Time_sec() As String
            Get
                Return ResourceManager.GetString("_29_Step_7_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _30_Step_7_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_30_Step_7_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _31_Step_8_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_31_Step_8_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _32_Step_9_Product() As String
            Get
                Return ResourceManager.GetString("_32_Step_9_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _33_Step_8_Time_sec() As String
            Get
                Return ResourceManager.GetString("_33_Step_8_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _34_Step_8_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_34_Step_8_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _35_Step_9_Water_temperature_So() As String
            Get
                Return ResourceManager.GetString("_35_Step_9_Water_temperature_So", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _36_Step_9_Product() As String
            Get
                Return ResourceManager.GetString("_36_Step_9_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _37_Step_9_Time_sec() As String
            Get
                Return ResourceManager.GetString("_37_Step_9_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _38_Step_9_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_38_Step_9_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _39_Step_10_Water_temperature_S() As String
            Get
                Return ResourceManager.GetString("_39_Step_10_Water_temperature_S", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _40_Step_10_Product() As String
            Get
                Return ResourceManager.GetString("_40_Step_10_Product", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _41_Step_10_Time_sec() As String
            Get
                Return ResourceManager.GetString("_41_Step_10_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _42_Step_10_Wait_time_sec() As String
            Get
                Return ResourceManager.GetString("_42_Step_10_Wait_time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _90_End_Program() As String
            Get
                Return ResourceManager.GetString("_90_End_Program", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _91_Valve() As String
            Get
                Return ResourceManager.GetString("_91_Valve", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property _92_Valve_Time_sec() As String
            Get
                Return ResourceManager.GetString("_92_Valve_Time_sec", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property A_BOM_with_the_selected_start_() As String
            Get
                Return ResourceManager.GetString("A_BOM_with_the_selected_start_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property A_BOM_with_this_date_already_e() As String
            Get
                Return ResourceManager.GetString("A_BOM_with_this_date_already_e", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property A_currency_already_exists_with() As String
            Get
                Return ResourceManager.GetString("A_currency_already_exists_with", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property A_currency_already_exists_with0() As String
            Get
                Return ResourceManager.GetString("A_currency_already_exists_with0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Administrative_tasks() As String
            Get
                Return ResourceManager.GetString("Administrative_tasks", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Amount_include_in_cleaning_pro() As String
            Get
                Return ResourceManager.GetString("Amount_include_in_cleaning_pro", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_can_t_be_found() As String
            Get
                Return ResourceManager.GetString("Article_can_t_be_found", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_image_path() As String
            Get
                Return ResourceManager.GetString("Article_image_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Article_information() As String
            Get
                Return ResourceManager.GetString("Article_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Articles() As String
            Get
                Return ResourceManager.GetString("Articles", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Articles_On_UniqueId() As String
            Get
                Return ResourceManager.GetString("Articles_On_UniqueId", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Assigned_to_customer() As String
            Get
                Return ResourceManager.GetString("Assigned_to_customer", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Auxiliaries() As String
            Get
                Return ResourceManager.GetString("Auxiliaries", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Average_Stock_Value() As String
            Get
                Return ResourceManager.GetString("Average_Stock_Value", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Average_Throughput() As String
            Get
                Return ResourceManager.GetString("Average_Throughput", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Batch_Number() As String
            Get
                Return ResourceManager.GetString("Batch_Number", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Baudrate() As String
            Get
                Return ResourceManager.GetString("Baudrate", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Brand_short_code_already_creat() As String
            Get
                Return ResourceManager.GetString("Brand_short_code_already_creat", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CE() As String
            Get
                Return ResourceManager.GetString("CE", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Central_path() As String
            Get
                Return ResourceManager.GetString("Central_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CEPRO() As String
            Get
                Return ResourceManager.GetString("CEPRO", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Check_datapath_to_repository() As String
            Get
                Return ResourceManager.GetString("Check_datapath_to_repository", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Check_of_partnumber_has_correc() As String
            Get
                Return ResourceManager.GetString("Check_of_partnumber_has_correc", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Cleaning_program_number() As String
            Get
                Return ResourceManager.GetString("Cleaning_program_number", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Cleaning_type_remark_box_11() As String
            Get
                Return ResourceManager.GetString("Cleaning_type_remark_box_11", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Client_path() As String
            Get
                Return ResourceManager.GetString("Client_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Combination_Brand_Region_alrea() As String
            Get
                Return ResourceManager.GetString("Combination_Brand_Region_alrea", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Confirm_led_type() As String
            Get
                Return ResourceManager.GetString("Confirm_led_type", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Confirm_sensor_type() As String
            Get
                Return ResourceManager.GetString("Confirm_sensor_type", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property ConfirmLedType() As String
            Get
                Return ResourceManager.GetString("ConfirmLedType", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property ConfirmSensorType() As String
            Get
                Return ResourceManager.GetString("ConfirmSensorType", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Container_information() As String
            Get
                Return ResourceManager.GetString("Container_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Container_type() As String
            Get
                Return ResourceManager.GetString("Container_type", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Content() As String
            Get
                Return ResourceManager.GetString("Content", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property COPRO_description() As String
            Get
                Return ResourceManager.GetString("COPRO_description", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Country_Of_Origin() As String
            Get
                Return ResourceManager.GetString("Country_Of_Origin", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Create_a_property_file_for_thi() As String
            Get
                Return ResourceManager.GetString("Create_a_property_file_for_thi", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Create_new_or_activate_existin() As String
            Get
                Return ResourceManager.GetString("Create_new_or_activate_existin", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Create_new_or_activate_existin0() As String
            Get
                Return ResourceManager.GetString("Create_new_or_activate_existin0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CTW_cleaning_program_informati() As String
            Get
                Return ResourceManager.GetString("CTW_cleaning_program_informati", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CTW_CLEANING_PROGRAM_INFORMATI0() As String
            Get
                Return ResourceManager.GetString("CTW_CLEANING_PROGRAM_INFORMATI0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CTW_heating_program_informatio() As String
            Get
                Return ResourceManager.GetString("CTW_heating_program_informatio", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property CTW_HEATING_PROGRAM_INFORMATIO0() As String
            Get
                Return ResourceManager.GetString("CTW_HEATING_PROGRAM_INFORMATIO0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Currency1_and_currency2_are_th() As String
            Get
                Return ResourceManager.GetString("Currency1_and_currency2_are_th", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Databits() As String
            Get
                Return ResourceManager.GetString("Databits", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Default_group_ID() As String
            Get
                Return ResourceManager.GetString("Default_group_ID", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Default_group_ID_when_reposito() As String
            Get
                Return ResourceManager.GetString("Default_group_ID_when_reposito", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Default_group_id0() As String
            Get
                Return ResourceManager.GetString("Default_group_id0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Depth_of_the_pallet() As String
            Get
                Return ResourceManager.GetString("Depth_of_the_pallet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Depth_Pallet() As String
            Get
                Return ResourceManager.GetString("Depth_Pallet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_1() As String
            Get
                Return ResourceManager.GetString("Description_1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_1_text() As String
            Get
                Return ResourceManager.GetString("Description_1_text", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_2() As String
            Get
                Return ResourceManager.GetString("Description_2", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_2_text() As String
            Get
                Return ResourceManager.GetString("Description_2_text", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_3() As String
            Get
                Return ResourceManager.GetString("Description_3", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Description_3_text() As String
            Get
                Return ResourceManager.GetString("Description_3_text", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property DIBO_cleaning_program_informat() As String
            Get
                Return ResourceManager.GetString("DIBO_cleaning_program_informat", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property DIBO_CLEANING_PROGRAM_INFORMAT0() As String
            Get
                Return ResourceManager.GetString("DIBO_CLEANING_PROGRAM_INFORMAT0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property DIBO_I_information() As String
            Get
                Return ResourceManager.GetString("DIBO_I_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property DIBO_I_parameters() As String
            Get
                Return ResourceManager.GetString("DIBO_I_parameters", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Display_size() As String
            Get
                Return ResourceManager.GetString("Display_size", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Display_type() As String
            Get
                Return ResourceManager.GetString("Display_type", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property DisplaySize() As String
            Get
                Return ResourceManager.GetString("DisplaySize", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property DisplayType() As String
            Get
                Return ResourceManager.GetString("DisplayType", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Eclic_cleaning_type() As String
            Get
                Return ResourceManager.GetString("Eclic_cleaning_type", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Effective_depth() As String
            Get
                Return ResourceManager.GetString("Effective_depth", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Effective_Depth0() As String
            Get
                Return ResourceManager.GetString("Effective_Depth0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Effective_height() As String
            Get
                Return ResourceManager.GetString("Effective_height", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Effective_Height0() As String
            Get
                Return ResourceManager.GetString("Effective_Height0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Effective_width() As String
            Get
                Return ResourceManager.GetString("Effective_width", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Effective_Width0() As String
            Get
                Return ResourceManager.GetString("Effective_Width0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_Code() As String
            Get
                Return ResourceManager.GetString("EFTCO_Code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_code_cleaning_program() As String
            Get
                Return ResourceManager.GetString("EFTCO_code_cleaning_program", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Bulgarian() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Bulgarian", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Croatian() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Croatian", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Czech() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Czech", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Dansk() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Dansk", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Deutsch() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Deutsch", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_English() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_English", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Espanol() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Espanol", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Français() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Français", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Hebrew() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Hebrew", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Hungarian() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Hungarian", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Italiano() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Italiano", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Nederland() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Nederland", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Norsk() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Norsk", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Polish() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Polish", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Portugues() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Portugues", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Romaneste() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Romaneste", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Russian() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Russian", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Serbian() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Serbian", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Slovak() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Slovak", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Slovensko() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Slovensko", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Suomi() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Suomi", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Svenska() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Svenska", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Turkish() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Turkish", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_description_in_Ukrainian() As String
            Get
                Return ResourceManager.GetString("EFTCO_description_in_Ukrainian", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_Guideline() As String
            Get
                Return ResourceManager.GetString("EFTCO_Guideline", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_INFO_information() As String
            Get
                Return ResourceManager.GetString("EFTCO_INFO_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_information() As String
            Get
                Return ResourceManager.GetString("EFTCO_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EFTCO_Information0() As String
            Get
                Return ResourceManager.GetString("EFTCO_Information0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property eg_WD_10_10_working_days() As String
            Get
                Return ResourceManager.GetString("eg_WD_10_10_working_days", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property ETL_path() As String
            Get
                Return ResourceManager.GetString("ETL_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property EURAL_Code() As String
            Get
                Return ResourceManager.GetString("EURAL_Code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Exclude_when_alternative_activ() As String
            Get
                Return ResourceManager.GetString("Exclude_when_alternative_activ", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property File_can_t_be_found() As String
            Get
                Return ResourceManager.GetString("File_can_t_be_found", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Filling() As String
            Get
                Return ResourceManager.GetString("Filling", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Forecast_Stock() As String
            Get
                Return ResourceManager.GetString("Forecast_Stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property General() As String
            Get
                Return ResourceManager.GetString("General", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property General_article_information() As String
            Get
                Return ResourceManager.GetString("General_article_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Global_limit() As String
            Get
                Return ResourceManager.GetString("Global_limit", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Groninger_I() As String
            Get
                Return ResourceManager.GetString("Groninger_I", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Groninger_I_information() As String
            Get
                Return ResourceManager.GetString("Groninger_I_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Group_cannot_be_its_own_parent() As String
            Get
                Return ResourceManager.GetString("Group_cannot_be_its_own_parent", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Group_name_already_exists_are_() As String
            Get
                Return ResourceManager.GetString("Group_name_already_exists_are_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Height() As String
            Get
                Return ResourceManager.GetString("Height", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property HS_Code() As String
            Get
                Return ResourceManager.GetString("HS_Code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Image() As String
            Get
                Return ResourceManager.GetString("Image", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property In_Order() As String
            Get
                Return ResourceManager.GetString("In_Order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Indicator_text() As String
            Get
                Return ResourceManager.GetString("Indicator_text", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Informex() As String
            Get
                Return ResourceManager.GetString("Informex", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Invoice_price_group() As String
            Get
                Return ResourceManager.GetString("Invoice_price_group", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Languages() As String
            Get
                Return ResourceManager.GetString("Languages", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Last_Throughput() As String
            Get
                Return ResourceManager.GetString("Last_Throughput", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Length() As String
            Get
                Return ResourceManager.GetString("Length", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Limit_of_articles_in_global_ar() As String
            Get
                Return ResourceManager.GetString("Limit_of_articles_in_global_ar", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Limit_of_articles_in_local_art() As String
            Get
                Return ResourceManager.GetString("Limit_of_articles_in_local_art", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Limit_on_the_number_of_article() As String
            Get
                Return ResourceManager.GetString("Limit_on_the_number_of_article", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Limit_on_the_number_of_article0() As String
            Get
                Return ResourceManager.GetString("Limit_on_the_number_of_article0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property List_of_articles_that_will_be_() As String
            Get
                Return ResourceManager.GetString("List_of_articles_that_will_be_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Local() As String
            Get
                Return ResourceManager.GetString("Local", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Local_limit() As String
            Get
                Return ResourceManager.GetString("Local_limit", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Make_sure_the_currencycode_is_() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_currencycode_is_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Make_sure_the_date_is_not_in_t() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_date_is_not_in_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Make_sure_the_description_is_u() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_description_is_u", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Make_sure_the_two_currencies_a() As String
            Get
                Return ResourceManager.GetString("Make_sure_the_two_currencies_a", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Max_Articles_on_Pallet() As String
            Get
                Return ResourceManager.GetString("Max_Articles_on_Pallet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Max_stack_height() As String
            Get
                Return ResourceManager.GetString("Max_stack_height", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Max_Stock() As String
            Get
                Return ResourceManager.GetString("Max_Stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Max_Throughput() As String
            Get
                Return ResourceManager.GetString("Max_Throughput", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Maximum_date() As String
            Get
                Return ResourceManager.GetString("Maximum_date", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Maximum_number_of_articles_on_() As String
            Get
                Return ResourceManager.GetString("Maximum_number_of_articles_on_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Maximum_predefined_delivery_da() As String
            Get
                Return ResourceManager.GetString("Maximum_predefined_delivery_da", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Min_Stock() As String
            Get
                Return ResourceManager.GetString("Min_Stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Min_Throughput() As String
            Get
                Return ResourceManager.GetString("Min_Throughput", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Minimum_Order_Quantity() As String
            Get
                Return ResourceManager.GetString("Minimum_Order_Quantity", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Multiply() As String
            Get
                Return ResourceManager.GetString("Multiply", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Mundo_customer_id() As String
            Get
                Return ResourceManager.GetString("Mundo_customer_id", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Mundo_id() As String
            Get
                Return ResourceManager.GetString("Mundo_id", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Mundo_information() As String
            Get
                Return ResourceManager.GetString("Mundo_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Mundo_internal_procedure_id() As String
            Get
                Return ResourceManager.GetString("Mundo_internal_procedure_id", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_active_purchase_pricelist() As String
            Get
                Return ResourceManager.GetString("No_active_purchase_pricelist", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_active_sales_pricelist() As String
            Get
                Return ResourceManager.GetString("No_active_sales_pricelist", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_Article_Selected() As String
            Get
                Return ResourceManager.GetString("No_Article_Selected", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property No_property_file_found_for_req() As String
            Get
                Return ResourceManager.GetString("No_property_file_found_for_req", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Nullify_this_article_on_invoic() As String
            Get
                Return ResourceManager.GetString("Nullify_this_article_on_invoic", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Number_Of_Orders() As String
            Get
                Return ResourceManager.GetString("Number_Of_Orders", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Object_name_is_empty() As String
            Get
                Return ResourceManager.GetString("Object_name_is_empty", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Object_not_intialized() As String
            Get
                Return ResourceManager.GetString("Object_not_intialized", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Packaging() As String
            Get
                Return ResourceManager.GetString("Packaging", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Parity() As String
            Get
                Return ResourceManager.GetString("Parity", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PartNumber_is_not_correct() As String
            Get
                Return ResourceManager.GetString("PartNumber_is_not_correct", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Path_to_the_article_images() As String
            Get
                Return ResourceManager.GetString("Path_to_the_article_images", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Path_to_the_article_purchase_r() As String
            Get
                Return ResourceManager.GetString("Path_to_the_article_purchase_r", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Path_to_the_article_repository() As String
            Get
                Return ResourceManager.GetString("Path_to_the_article_repository", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Path_to_the_article_sales_repo() As String
            Get
                Return ResourceManager.GetString("Path_to_the_article_sales_repo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Path_to_the_article_translatio() As String
            Get
                Return ResourceManager.GetString("Path_to_the_article_translatio", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Period_months() As String
            Get
                Return ResourceManager.GetString("Period_months", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Pick_to_light_configuration_sc() As String
            Get
                Return ResourceManager.GetString("Pick_to_light_configuration_sc", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Pick_to_light_indicator() As String
            Get
                Return ResourceManager.GetString("Pick_to_light_indicator", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Pick_to_light_scanner() As String
            Get
                Return ResourceManager.GetString("Pick_to_light_scanner", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PLC_cleaning_program_id() As String
            Get
                Return ResourceManager.GetString("PLC_cleaning_program_id", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PLC_heating_program_temperatur() As String
            Get
                Return ResourceManager.GetString("PLC_heating_program_temperatur", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Please_enter_a_name_for_the_ob() As String
            Get
                Return ResourceManager.GetString("Please_enter_a_name_for_the_ob", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Please_select_a_date_that_dose() As String
            Get
                Return ResourceManager.GetString("Please_select_a_date_that_dose", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Please_select_a_different_pare() As String
            Get
                Return ResourceManager.GetString("Please_select_a_different_pare", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Port_name() As String
            Get
                Return ResourceManager.GetString("Port_name", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Pricing_information() As String
            Get
                Return ResourceManager.GetString("Pricing_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Properties() As String
            Get
                Return ResourceManager.GetString("Properties", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Property_groups() As String
            Get
                Return ResourceManager.GetString("Property_groups", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PTL_extra_info() As String
            Get
                Return ResourceManager.GetString("PTL_extra_info", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PTL_Modules() As String
            Get
                Return ResourceManager.GetString("PTL_Modules", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PTL_onfiguration() As String
            Get
                Return ResourceManager.GetString("PTL_onfiguration", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PTL_Scannner() As String
            Get
                Return ResourceManager.GetString("PTL_Scannner", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purchase() As String
            Get
                Return ResourceManager.GetString("Purchase", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Purchase_Account() As String
            Get
                Return ResourceManager.GetString("Purchase_Account", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Quantity() As String
            Get
                Return ResourceManager.GetString("Quantity", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Quantity_In_Stock() As String
            Get
                Return ResourceManager.GetString("Quantity_In_Stock", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Quantity_included() As String
            Get
                Return ResourceManager.GetString("Quantity_included", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Quantity_Reserved() As String
            Get
                Return ResourceManager.GetString("Quantity_Reserved", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property QuantityPerPackage() As String
            Get
                Return ResourceManager.GetString("QuantityPerPackage", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Release_limit() As String
            Get
                Return ResourceManager.GetString("Release_limit", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Replacements() As String
            Get
                Return ResourceManager.GetString("Replacements", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Repository() As String
            Get
                Return ResourceManager.GetString("Repository", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Repository_article_can_t_be_fo() As String
            Get
                Return ResourceManager.GetString("Repository_article_can_t_be_fo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Repository_path() As String
            Get
                Return ResourceManager.GetString("Repository_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Sales() As String
            Get
                Return ResourceManager.GetString("Sales", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Sales_Account() As String
            Get
                Return ResourceManager.GetString("Sales_Account", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Search() As String
            Get
                Return ResourceManager.GetString("Search", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Search_code() As String
            Get
                Return ResourceManager.GetString("Search_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Search_limit() As String
            Get
                Return ResourceManager.GetString("Search_limit", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property SearchCode() As String
            Get
                Return ResourceManager.GetString("SearchCode", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_a_different_date_for_th() As String
            Get
                Return ResourceManager.GetString("Select_a_different_date_for_th", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_other_article() As String
            Get
                Return ResourceManager.GetString("Select_other_article", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_other_repository_articl() As String
            Get
                Return ResourceManager.GetString("Select_other_repository_articl", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_the_path_to_the_directo() As String
            Get
                Return ResourceManager.GetString("Select_the_path_to_the_directo", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_the_path_to_the_directo0() As String
            Get
                Return ResourceManager.GetString("Select_the_path_to_the_directo0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_the_path_to_the_directo1() As String
            Get
                Return ResourceManager.GetString("Select_the_path_to_the_directo1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_the_path_to_the_directo2() As String
            Get
                Return ResourceManager.GetString("Select_the_path_to_the_directo2", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_the_path_to_the_directo3() As String
            Get
                Return ResourceManager.GetString("Select_the_path_to_the_directo3", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Select_the_path_to_the_directo4() As String
            Get
                Return ResourceManager.GetString("Select_the_path_to_the_directo4", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Server_path() As String
            Get
                Return ResourceManager.GetString("Server_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Short_code_prefix() As String
            Get
                Return ResourceManager.GetString("Short_code_prefix", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property ShortCode_when_article_has_no_() As String
            Get
                Return ResourceManager.GetString("ShortCode_when_article_has_no_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property ShortCode_when_article_has_no_0() As String
            Get
                Return ResourceManager.GetString("ShortCode_when_article_has_no_0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Statistics() As String
            Get
                Return ResourceManager.GetString("Statistics", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Stock_Information() As String
            Get
                Return ResourceManager.GetString("Stock_Information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Stock_information0() As String
            Get
                Return ResourceManager.GetString("Stock_information0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property StopBits() As String
            Get
                Return ResourceManager.GetString("StopBits", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property TankCleaining_information() As String
            Get
                Return ResourceManager.GetString("TankCleaining_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property TankCleaning_extra_task() As String
            Get
                Return ResourceManager.GetString("TankCleaning_extra_task", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property TankCleaning_information() As String
            Get
                Return ResourceManager.GetString("TankCleaning_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property TankCleaning_invoicing() As String
            Get
                Return ResourceManager.GetString("TankCleaning_invoicing", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Bulgarian_description_of_t() As String
            Get
                Return ResourceManager.GetString("The_Bulgarian_description_of_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Croatian_description_of_th() As String
            Get
                Return ResourceManager.GetString("The_Croatian_description_of_th", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Czech_description_of_the_E() As String
            Get
                Return ResourceManager.GetString("The_Czech_description_of_the_E", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Danish_description_of_the_() As String
            Get
                Return ResourceManager.GetString("The_Danish_description_of_the_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Dutch_description_of_the_E() As String
            Get
                Return ResourceManager.GetString("The_Dutch_description_of_the_E", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_EFTCO_code() As String
            Get
                Return ResourceManager.GetString("The_EFTCO_code", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_EFTCO_guidlines_for_using_() As String
            Get
                Return ResourceManager.GetString("The_EFTCO_guidlines_for_using_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_English_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_English_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_exchange_rate_can_t_be_in_() As String
            Get
                Return ResourceManager.GetString("The_exchange_rate_can_t_be_in_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_French_description_of_the_() As String
            Get
                Return ResourceManager.GetString("The_French_description_of_the_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_German_description_of_the_() As String
            Get
                Return ResourceManager.GetString("The_German_description_of_the_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Hebrew_description_of_the_() As String
            Get
                Return ResourceManager.GetString("The_Hebrew_description_of_the_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Hungarian_description_of_t() As String
            Get
                Return ResourceManager.GetString("The_Hungarian_description_of_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_import_file_is_not_made_fr() As String
            Get
                Return ResourceManager.GetString("The_import_file_is_not_made_fr", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Italian_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_Italian_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_maximum_number_of_articles() As String
            Get
                Return ResourceManager.GetString("The_maximum_number_of_articles", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Norwegian_description_of_t() As String
            Get
                Return ResourceManager.GetString("The_Norwegian_description_of_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Polish_description_of_the_() As String
            Get
                Return ResourceManager.GetString("The_Polish_description_of_the_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Portuguese_description_of_() As String
            Get
                Return ResourceManager.GetString("The_Portuguese_description_of_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Romanian_description_of_th() As String
            Get
                Return ResourceManager.GetString("The_Romanian_description_of_th", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Russian_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_Russian_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Serbian_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_Serbian_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Slovakian_description_of_t() As String
            Get
                Return ResourceManager.GetString("The_Slovakian_description_of_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Slovene_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_Slovene_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Spanish_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_Spanish_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Suomi_description_of_the_E() As String
            Get
                Return ResourceManager.GetString("The_Suomi_description_of_the_E", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Swedish_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_Swedish_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_text_to_show_when_searchin() As String
            Get
                Return ResourceManager.GetString("The_text_to_show_when_searchin", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_text_to_show_when_searchin0() As String
            Get
                Return ResourceManager.GetString("The_text_to_show_when_searchin0", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_text_to_show_when_searchin1() As String
            Get
                Return ResourceManager.GetString("The_text_to_show_when_searchin1", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Turkish_description_of_the() As String
            Get
                Return ResourceManager.GetString("The_Turkish_description_of_the", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property The_Ukrainian_description_of_t() As String
            Get
                Return ResourceManager.GetString("The_Ukrainian_description_of_t", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property To_prevent_the_selection_of_su() As String
            Get
                Return ResourceManager.GetString("To_prevent_the_selection_of_su", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Total_Stock_Value() As String
            Get
                Return ResourceManager.GetString("Total_Stock_Value", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Translations() As String
            Get
                Return ResourceManager.GetString("Translations", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Type_of_the_pallet() As String
            Get
                Return ResourceManager.GetString("Type_of_the_pallet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Type_Pallet() As String
            Get
                Return ResourceManager.GetString("Type_Pallet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Undefined() As String
            Get
                Return ResourceManager.GetString("Undefined", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Update_current_combination_or_() As String
            Get
                Return ResourceManager.GetString("Update_current_combination_or_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Url_order() As String
            Get
                Return ResourceManager.GetString("Url_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Url_photo_order() As String
            Get
                Return ResourceManager.GetString("Url_photo_order", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Use_the_correct_template_file() As String
            Get
                Return ResourceManager.GetString("Use_the_correct_template_file", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Version_backup_count() As String
            Get
                Return ResourceManager.GetString("Version_backup_count", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Version_backup_days() As String
            Get
                Return ResourceManager.GetString("Version_backup_days", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Wanted_temperature_C() As String
            Get
                Return ResourceManager.GetString("Wanted_temperature_C", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Weight() As String
            Get
                Return ResourceManager.GetString("Weight", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Width() As String
            Get
                Return ResourceManager.GetString("Width", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Width_of_the_pallet() As String
            Get
                Return ResourceManager.GetString("Width_of_the_pallet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Width_Pallet() As String
            Get
                Return ResourceManager.GetString("Width_Pallet", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property WMS_information() As String
            Get
                Return ResourceManager.GetString("WMS_information", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property Work_path() As String
            Get
                Return ResourceManager.GetString("Work_path", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property XML_Cleaning_steps_definition_() As String
            Get
                Return ResourceManager.GetString("XML_Cleaning_steps_definition_", resourceCulture)
            End Get
        End Property

        Public ReadOnly Property YQService() As String
            Get
                Return ResourceManager.GetString("YQService", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Top s ähnelt.
        '''</summary>
        Friend ReadOnly Property Top() As String
            Get
                Return ResourceManager.GetString("Top", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amindemazulhaerikodap ähnelt.
        '''</summary>
        Friend ReadOnly Property StorageResourceNr() As String
            Get
                Return ResourceManager.GetString("StorageResourceNr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die aminlaszaridajuvid ähnelt.
        '''</summary>
        Friend ReadOnly Property RentResourceNr() As String
            Get
                Return ResourceManager.GetString("RentResourceNr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amrefafedidovonacucoju ähnelt.
        '''</summary>
        Friend ReadOnly Property RepPartNr() As String
            Get
                Return ResourceManager.GetString("RepPartNr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Hpeipegkepufuhepacabul ähnelt.
        '''</summary>
        Friend ReadOnly Property MaxSequence() As String
            Get
                Return ResourceManager.GetString("MaxSequence", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amhonuwuddobusetumadamabeha ähnelt.
        '''</summary>
        Friend ReadOnly Property HourlyWageService() As String
            Get
                Return ResourceManager.GetString("HourlyWageService", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die wkajunjirorudicoseqquborupliogifoceagupathoppapj ähnelt.
        '''</summary>
        Friend ReadOnly Property ExtraTask() As String
            Get
                Return ResourceManager.GetString("ExtraTask", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die wkajunjirorudicoseqhodaugolihegajuof ähnelt.
        '''</summary>
        Friend ReadOnly Property CleaningTask() As String
            Get
                Return ResourceManager.GetString("CleaningTask", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die amhoufeenemacausudomadilumusl ähnelt.
        '''</summary>
        Friend ReadOnly Property CleaningProgram() As String
            Get
                Return ResourceManager.GetString("CleaningProgram", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die apcz ähnelt.
        '''</summary>
        Friend ReadOnly Property CERTCode() As String
            Get
                Return ResourceManager.GetString("CERTCode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die biwaqoxpacopagqoadedejeecipijoshdixiwapemiquepoajsu ähnelt.
        '''</summary>
        Friend ReadOnly Property CERTLevel() As String
            Get
                Return ResourceManager.GetString("CERTLevel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die aoxudaxeworeepodapamarkut ähnelt.
        '''</summary>
        Friend ReadOnly Property CERTRemark() As String
            Get
                Return ResourceManager.GetString("CERTRemark", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
