' Property ids, one Long-backed enum per property group, each member carrying a ma_Description
' string. Ids rise within each enum, and many enums start at the number PRPGR gives their group,
' e.g. CONTAINER is 30100 in PRPGR and Content is 30100 here. Members with no explicit value take
' the previous value plus one, so inserting or reordering such a member renumbers every implicit
' id after it.
Imports DrameLia_TYPES.ATT
Namespace ENUMS.PRP.ART.PRPPR
	''' <summary>
	''' Ids 10000 to 10007 with no gaps; 10000 is also STOCK_INFORMATION's value in PRPGR.
	''' </summary>
	<ma_Description("Stock_information0")> _
	Public Enum STOCK_INFORMATION As Long
		<ma_Description("Quantity_In_Stock")> _
		QuantityInStock = 10000
		<ma_Description("Quantity_Reserved")> _
		QuantityReserved = 10001
		<ma_Description("Min_Stock")> _
		MinStock = 10002
		<ma_Description("Max_Stock")> _
		MaxStock = 10003
		<ma_Description("Forecast_Stock")> _
		ForecastStock = 10004
		<ma_Description("Average_Stock_Value")> _
		AverageStockValue = 10005
		<ma_Description("Total_Stock_Value")> _
		TotalStockValue = 10006
		<ma_Description("In_Order")> _
		InOrder = 10007
	End Enum
	''' <summary>
	''' Integer-backed while the other enums in this namespace are Long; an Integer value widens to
	''' Long implicitly when mixed with them. Its first id matches PRPGR.SUPPLIERCHAIN_INFO (10100),
	''' not a PRPGR member named STATISTICS.
	''' </summary>
	Public Enum STATISTICS As Integer
		<ma_Description("Average_Throughput")> _
		AverageThroughput = 10100
		<ma_Description("Min_Throughput")> _
		MinThroughput = 10101
		<ma_Description("Max_Throughput")> _
		MaxThroughput = 10102
		<ma_Description("Last_Throughput")> _
		LastThroughput = 10103
		''' <summary>
		''' Period jumps to 10110, so 10104 to 10109 are not members.
		''' </summary>
		<ma_Description("Period_months")> _
		Period = 10110
		<ma_Description("Number_Of_Orders")> _
		NumberOfOrders = 10111
		<ma_Description("Quantity")> _
		Quantity = 10112
	End Enum
	''' <summary>
	''' Shares the enum-level description EFTCO_information with EFTCO below, while PRPGR describes
	''' this group as EFTCO_INFO_information, so that description alone does not tell the two enums
	''' apart.
	''' </summary>
	<ma_Description("EFTCO_information")> _
	Public Enum EFTCO_INFO As Long
		<ma_Description("EFTCO_code_cleaning_program")> _
		EftcoCodeCleaningProgram = 20100
	End Enum
	''' <summary>
	''' Ids start at 20000 but leave gaps at 20001 to 20004, 20008 to 20010 and 20017 to 20019, so
	''' they cannot be listed by counting up from the first.
	''' </summary>
	<ma_Description("General_article_information")> _
	Public Enum ARTICLE_GENERAL As Long
		<ma_Description("Image")> _
		Image = 20000
		<ma_Description("Height")> _
		Height = 20005
		<ma_Description("Length")> _
		Length = 20006
		<ma_Description("Width")> _
		Width = 20007
		<ma_Description("Weight")> _
		Weight = 20011
		<ma_Description("HS_Code")> _
		HSCode = 20012
		<ma_Description("Country_Of_Origin")> _
		CountryOfOrigin = 20013
		<ma_Description("QuantityPerPackage")> _
		QuantityPerPackage = 20014
		<ma_Description("Minimum_Order_Quantity")> _
		MinimumOrderQuantity = 20015
		<ma_Description("Multiply")> _
		Multiply = 20016
		<ma_Description("Purchase_Account")> _
		PurchaseAccount = 20020
		<ma_Description("Sales_Account")> _
		SalesAccount = 20021
	End Enum
	''' <summary>
	''' PRPGR gives this group 30005 while its only id is 30016, and the DIBO cleaning group below
	''' is 30006 against 30025, so a group number and its ids need not share a value.
	''' </summary>
	<ma_Description("CTW_cleaning_program_informati")> _
	Public Enum CTW_CLEANING_PROGRAM_INFORMATION As Long
		<ma_Description("PLC_cleaning_program_id")> _
		PlcCleaningProgramId = 30016
	End Enum
	<ma_Description("DIBO_cleaning_program_informat")> _
	Public Enum DIBO_CLEANING_PROGRAM_INFORMATION As Long
		<ma_Description("XML_Cleaning_steps_definition_")> _
		XmlCleaningStepsDefinitionFile = 30025
	End Enum
	''' <summary>
	''' Two general ids at 30020 and 30021, then one description id per language from 30200 to
	''' 30223, each one above the last, e.g. EFTCOItaliano is 30200 + 4 = 30204.
	''' </summary>
	<ma_Description("EFTCO_information")> _
	Public Enum EFTCO As Long
		<ma_Description("EFTCO_Code")> _
		EFTCOCode = 30020
		<ma_Description("EFTCO_Guideline")> _
		EFTCOGuideline = 30021
		<ma_Description("EFTCO_description_in_English")> _
		EFTCOEnglish = 30200
		<ma_Description("EFTCO_description_in_Français")> _
		EFTCOFrançais = 30201
		<ma_Description("EFTCO_description_in_Deutsch")> _
		EFTCODeutsch = 30202
		<ma_Description("EFTCO_description_in_Nederland")> _
		EFTCONederlands = 30203
		<ma_Description("EFTCO_description_in_Italiano")> _
		EFTCOItaliano = 30204
		<ma_Description("EFTCO_description_in_Espanol")> _
		EFTCOEspanol = 30205
		<ma_Description("EFTCO_description_in_Portugues")> _
		EFTCOPortugues = 30206
		<ma_Description("EFTCO_description_in_Svenska")> _
		EFTCOSvenska = 30207
		<ma_Description("EFTCO_description_in_Suomi")> _
		EFTCOSuomi = 30208
		<ma_Description("EFTCO_description_in_Dansk")> _
		EFTCODansk = 30209
		<ma_Description("EFTCO_description_in_Norsk")> _
		EFTCONorsk = 30210
		<ma_Description("EFTCO_description_in_Polish")> _
		EFTCOPolish = 30211
		<ma_Description("EFTCO_description_in_Czech")> _
		EFTCOCzech = 30212
		<ma_Description("EFTCO_description_in_Slovak")> _
		EFTCOSlovak = 30213
		<ma_Description("EFTCO_description_in_Hungarian")> _
		EFTCOHungarian = 30214
		<ma_Description("EFTCO_description_in_Romaneste")> _
		EFTCORomaneste = 30215
		<ma_Description("EFTCO_description_in_Turkish")> _
		EFTCOTurkce = 30216
		<ma_Description("EFTCO_description_in_Bulgarian")> _
		EFTCOBulgarian = 30217
		<ma_Description("EFTCO_description_in_Russian")> _
		EFTCORussian = 30218
		<ma_Description("EFTCO_description_in_Slovensko")> _
		EFTCOSlovensko = 30219
		<ma_Description("EFTCO_description_in_Ukrainian")> _
		EFTCOUkrainian = 30220
		<ma_Description("EFTCO_description_in_Croatian")> _
		EFTCOHrvatski = 30221
		<ma_Description("EFTCO_description_in_Hebrew")> _
		EFTCOIsraeli = 30222
		<ma_Description("EFTCO_description_in_Serbian")> _
		EFTCOSerbian = 30223
	End Enum
	''' <summary>
	''' Container ids 30100 and 30101 and the article ids 30110 to 30113 below start exactly at
	''' their PRPGR values.
	''' </summary>
	<ma_Description("Container_information")> _
	Public Enum CONTAINER As Long
		<ma_Description("Content")> _
		Content = 30100
		<ma_Description("Container_type")> _
		ContainerType = 30101
	End Enum
	<ma_Description("Article_information")> _
	Public Enum ARTICLE As Long
		<ma_Description("EURAL_Code")> _
		EuralCode = 30110
		<ma_Description("CE")> _
		Ce = 30111
		<ma_Description("COPRO_description")> _
		CoproDescription = 30112
		<ma_Description("CEPRO")> _
		Cepro = 30113
	End Enum
	<ma_Description("Groninger_I")> _
	Public Enum GRONINGER_I As Long
		<ma_Description("Cleaning_program_number")> _
		CleaningProgramNr = 30600
	End Enum
	<ma_Description("TankCleaning_invoicing")> _
	Public Enum TANKCLEANING_INVOICING As Long
		<ma_Description("Quantity_included")> _
		QuantityIncluded = 30600
		<ma_Description("List_of_articles_that_will_be_")> _
		Supplement = 30601
	End Enum
	''' <summary>
	''' From here through TANKCLEANING_EXTRATASK each enum's first id equals its PRPGR value: 30700,
	''' 30800 and 30900.
	''' </summary>
	<ma_Description("TankCleaining_information")> _
	Public Enum TANKCLEANING_INFORMATION As Long
		<ma_Description("Cleaning_type_remark_box_11")> _
		CleaningTypeRemarkBox11 = 30700
		<ma_Description("Exclude_when_alternative_activ")> _
		ExcludeWhenAlternativeActive = 30701
		<ma_Description("Amount_include_in_cleaning_pro")> _
		AmountIncludeInCleaningProgram = 30702
		<ma_Description("Eclic_cleaning_type")> _
		EclicCleaningType = 30703
	End Enum
	<ma_Description("Mundo_information")> _
	Public Enum MUNDO_INFORMATION As Long
		<ma_Description("Mundo_id")> _
		MundoId = 30800
		<ma_Description("Mundo_customer_id")> _
		MundoCustomerId = 30801
	End Enum
	<ma_Description("TankCleaning_extra_task")> _
	Public Enum TANKCLEANING_EXTRATASK As Long
		<ma_Description("Assigned_to_customer")> _
		AssignedToCustomer = 30900
	End Enum
	''' <summary>
	''' Ten steps of four ids each, water temperature, product, time and wait time, with step n
	''' starting at 31003 + 4 × (n − 1), e.g. step 4 at 31015. Up to S42 the two-digit prefix equals
	''' the value minus 31000, as in S17Step04Time = 31017.
	''' </summary>
	<ma_Description("DIBO_I_information")> _
	Public Enum DIBO_I As Long
		<ma_Description("_01_Cool_down_pipes_sec")> _
		S01CooldownPipes = 31001
		<ma_Description("_02_Steam_sec")> _
		S02Steam = 31002
		<ma_Description("_03_Step_1_Water_temperature_So")> _
		S03Step01WaterTemperature = 31003
		<ma_Description("_04_Step_1_Product")> _
		S04Step01Product = 31004
		<ma_Description("_05_Step_1_Time_sec")> _
		S05Step01Time = 31005
		<ma_Description("_06_Step_1_Wait_time_sec")> _
		S06Step01WaitTime = 31006
		<ma_Description("_07_Step_2_Water_temperature_So")> _
		S07Step02WaterTemperature = 31007
		<ma_Description("_08_Step_2_Product")> _
		S08Step02Product = 31008
		<ma_Description("_09_Step_2_Time_sec")> _
		S09Step01Time = 31009
		<ma_Description("_10_Step_2_Wait_time_sec")> _
		S10Step02WaitTime = 31010
		<ma_Description("_11_Step_3_Water_temperature_So")> _
		S11Step03WaterTemperature = 31011
		<ma_Description("_12_Step_3_Product")> _
		S12Step03Product = 31012
		<ma_Description("_13_Step_3_Time_sec")> _
		S13Step03Time = 31013
		<ma_Description("_14_Step_3_Wait_time_sec")> _
		S14Step03WaitTime = 31014
		<ma_Description("_15_Step_4_Water_temperature_So")> _
		S15Step04WaterTemperature = 31015
		<ma_Description("_16_Step_4_Product")> _
		S16Step04Product = 31016
		<ma_Description("_17_Step_4_Time_sec")> _
		S17Step04Time = 31017
		<ma_Description("_18_Step_4_Wait_time_sec")> _
		S18Step04WaitTime = 31018
		<ma_Description("_19_Step_5_Water_temperature_So")> _
		S19Step05WaterTemperature = 31019
		<ma_Description("_20_Step_5_Product")> _
		S20Step05Product = 31020
		<ma_Description("_21_Step_5_Time_sec")> _
		S21Step05Time = 31021
		<ma_Description("_22_Step_5_Wait_time_sec")> _
		S22Step05WaitTime = 31022
		<ma_Description("_23_Step_6_Water_temperature_So")> _
		S23Step06WaterTemperature = 31023
		<ma_Description("_24_Step_6_Product")> _
		S24Step06Product = 31024
		<ma_Description("_25_Step_6_Time_sec")> _
		S25Step06Time = 31025
		<ma_Description("_26_Step_6_Wait_time_sec")> _
		S26Step06WaitTime = 31026
		<ma_Description("_27_Step_7_Water_temperature_So")> _
		S27Step07WaterTemperature = 31027
		<ma_Description("_28_Step_7_Product")> _
		S28Step07Product = 31028
		<ma_Description("_29_Step_7_Time_sec")> _
		S29Step07Time = 31029
		<ma_Description("_30_Step_7_Wait_time_sec")> _
		S30Step07WaitTime = 31030
		<ma_Description("_31_Step_8_Water_temperature_So")> _
		S31Step08WaterTemperature = 31031
		<ma_Description("_32_Step_9_Product")> _
		S32Step09Product = 31032
		<ma_Description("_33_Step_8_Time_sec")> _
		S33Step08Time = 31033
		<ma_Description("_34_Step_8_Wait_time_sec")> _
		S34Step08WaitTime = 31034
		<ma_Description("_35_Step_9_Water_temperature_So")> _
		S35Step09WaterTemperature = 31035
		<ma_Description("_36_Step_9_Product")> _
		S36Step09Product = 31036
		<ma_Description("_37_Step_9_Time_sec")> _
		S37Step09Time = 31037
		<ma_Description("_38_Step_9_Wait_time_sec")> _
		S38Step09WaitTime = 31038
		<ma_Description("_39_Step_10_Water_temperature_S")> _
		S39Step10WaterTemperature = 31039
		<ma_Description("_40_Step_10_Product")> _
		S40Step10Product = 31040
		<ma_Description("_41_Step_10_Time_sec")> _
		S41Step10Time = 31041
		<ma_Description("_42_Step_10_Wait_time_sec")> _
		S42Step10WaitTime = 31042
		''' <summary>
		''' S90, S91 and S92 take the next values after step 10, 31043 to 31045, not values matching
		''' their prefixes.
		''' </summary>
		<ma_Description("_90_End_Program")> _
		S90EndProgram = 31043
		<ma_Description("_91_Valve")> _
		S91Valve = 31044
		<ma_Description("_92_Valve_Time_sec")> _
		S92ValveTime = 31045
	End Enum
	''' <summary>
	''' The single heating id equals its PRPGR value 31200, unlike the CTW cleaning group above.
	''' </summary>
	<ma_Description("CTW_heating_program_informatio")> _
	Public Enum CTW_HEATING_PROGRAM_INFORMATION As Long
		<ma_Description("PLC_heating_program_temperatur")> _
		PlcHeatingProgramTemp = 31200
	End Enum
	''' <summary>
	''' Like STATISTICS, Filling has no enum-level description; its id 32001 is one above the PRPGR
	''' value 32000.
	''' </summary>
	Public Enum Filling As Long
		<ma_Description("Batch_Number")> _
		BatchNumber = 32001
	End Enum
	<ma_Description("Pricing_information")> _
	Public Enum PRICING_INFO As Long
		<ma_Description("Invoice_price_group")> _
		InvoicePriceGroup = 60000
	End Enum
	''' <summary>
	''' Ids 70000 to 70009 with no gaps, starting at the PRPGR value 70000.
	''' </summary>
	<ma_Description("WMS_information")> _
	Public Enum WMS_INFO As Long
		<ma_Description("Max_Articles_on_Pallet")> _
		MaxUniqueIdOnPallet = 70000

		<ma_Description("Type_Pallet")> _
		TypePallet = 70001

		<ma_Description("Width_Pallet")> _
		WidthPallet = 70002

		<ma_Description("Depth_Pallet")> _
		DepthPallet = 70003

		<ma_Description("Effective_width")> _
		EffectiveWidth = 70004

		<ma_Description("Effective_depth")> _
		EffectiveDepth = 70005

		<ma_Description("Effective_height")> _
		EffectiveHeight = 70006

		<ma_Description("SearchCode")> _
		SearchCode = 70007

		<ma_Description("Articles_On_UniqueId")> _
		ArticlesOnUniqueId = 70008

		<ma_Description("Max_stack_height")> _
		MaxStackHeight = 70009

	End Enum

	''' <summary>
	''' Only Auxiliaries has an explicit value; the rest count up, giving DisplayType 80001,
	''' DisplaySize 80002, ConfirmSensorType 80003 and ConfirmLedType 80004.
	''' </summary>
	<ma_Description("PTL_onfiguration")> _
	Public Enum PTL_CONFIG As Long
		<ma_Description("Auxiliaries")> _
		Auxiliaries = 80000

		<ma_Description("DisplayType")> _
		DisplayType

		<ma_Description("DisplaySize")> _
		DisplaySize

		<ma_Description("ConfirmSensorType")> _
		ConfirmSensorType

		<ma_Description("ConfirmLedType")> _
		ConfirmLedType
	End Enum
	''' <summary>
	''' Implicit numbering again: Portname 80100, Baudrate 80101, Databits 80102, Parity 80103,
	''' StopBits 80104.
	''' </summary>
	<ma_Description("Pick_to_light_configuration_sc")> _
	Public Enum PTL_CONFIG_SCANNER As Long
		<ma_Description("Port_name")> _
		Portname = 80100

		<ma_Description("Baudrate")> _
		Baudrate
		<ma_Description("Databits")> _
		Databits
		<ma_Description("Parity")> _
		Parity
		<ma_Description("StopBits")> _
		StopBits
	End Enum
	''' <summary>
	''' A single id, 80200, matching PTL_CONFIG_INDICATOR in PRPGR.
	''' </summary>
	<ma_Description("Pick_to_light_indicator")> _
	Public Enum PTL_CONFIG_INDICATOR As Long
		<ma_Description("Indicator_text")> _
		IndicatorText = 80200
	End Enum
	''' <summary>
	''' UrlOrder takes 80501 implicitly from UrlPhotoOrder = 80500.
	''' </summary>
	<ma_Description("PTL_extra_info")> _
	Public Enum PTL_EXTRAINFO As Long
		<ma_Description("Url_photo_order")> _
		UrlPhotoOrder = 80500

		<ma_Description("Url_order")> _
		UrlOrder

	End Enum

End Namespace
