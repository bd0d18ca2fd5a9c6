' Repository version state and type codes, plus the parameter enums for the purchase, sales,
' replacement, translation and search groups and the PRPGR list of property group numbers. The
' PARPA enums each start at their PARPARGR value, as in Par.Art.enum.vb, and PRPGR lists the
' number for each property group in ENUMS.PRP.ART.PRPPR.
Imports DrameLia_TYPES.ATT
Namespace ENUMS
	''' <summary>
	''' Downloaded is -1, below IsDisabled at 0, so the default value of a field is IsDisabled.
	''' </summary>
	Public Enum TARTREPVNStateCdEnum As Short
		Downloaded = -1
		IsDisabled = 0
		IsActive = 1
		NotAvailable = 2
	End Enum
	''' <summary>
	''' Purchase, Sales and Languages have the same values, 1 to 3, as in TARTPARPRTypeEnum, so a
	''' cast between the two keeps them; Properties (4) exists only here, and TARTReleaseTypeEnum
	''' numbers the same names from 0.
	''' </summary>
	Public Enum TARTRepVNTypeEnum As Short
		<ma_Description("Purchase")> _
		Purchase = 1
		<ma_Description("Sales")> _
		Sales = 2
		<ma_Description("Languages")> _
		Languages = 3
		<ma_Description("Properties")> _
		Properties = 4
	End Enum
	Public Enum TARTPARPRTypeEnum As Short
		Purchase = 1
		Sales = 2
		Languages = 3
	End Enum
End Namespace
Namespace ENUMS.PAR.ART.PARPA
	Public Enum PURCHASE As Long
		<ma_Description("Repository_path")> _
		RepositoryPath = 3000
		<ma_Description("Maximum_date")> _
		MaxDate = 3001
	End Enum
	Public Enum SALES As Long
		<ma_Description("Repository_path")> _
		RepositoryPath = 4000
	End Enum
	Public Enum REPLACEMENTS As Long
		<ma_Description("Repository_path")> _
		RepositoryPath = 6000
	End Enum
	Public Enum TRANSLATIONS As Long
		<ma_Description("Repository_path")> _
		RepositoryPath = 5000
	End Enum
	''' <summary>
	''' SearchLimit, LocalLimit and GlobalLimit follow the three description ids, at 2003 to 2005.
	''' </summary>
	Public Enum SEARCH As Long
		<ma_Description("Description_1_text")> _
		Description1Text = 2000
		<ma_Description("Description_2_text")> _
		Description2Text = 2001
		<ma_Description("Description_3_text")> _
		Description3Text = 2002
		<ma_Description("Search_limit")> _
		SearchLimit = 2003
		<ma_Description("Local_limit")> _
		LocalLimit = 2004
		<ma_Description("Global_limit")> _
		GlobalLimit = 2005
	End Enum
End Namespace
Namespace ENUMS.PRP.ART
	''' <summary>
	''' Several group numbers equal the first property id of their enum, e.g. WMS_INFO 70000 and
	''' MaxUniqueIdOnPallet 70000; others differ, such as CTW_CLEANING_PROGRAM_INFORMATION 30005
	''' against PlcCleaningProgramId 30016.
	''' </summary>
	<ma_Description("Property_groups")> _
	Public Enum PRPGR As Long
		<ma_Description("Stock_information0")> _
		STOCK_INFORMATION = 10000
		<ma_Description("Statistics")> _
		SUPPLIERCHAIN_INFO = 10100
		<ma_Description("General_article_information")> _
		ARTICLE_GENERAL = 20000
		<ma_Description("EFTCO_INFO_information")> _
		EFTCO_INFO = 20100
		<ma_Description("CTW_cleaning_program_informati")> _
		CTW_CLEANING_PROGRAM_INFORMATION = 30005
		<ma_Description("DIBO_cleaning_program_informat")> _
		DIBO_CLEANING_PROGRAM_INFORMATION = 30006
		<ma_Description("EFTCO_information")> _
		EFTCO = 30007
		<ma_Description("Container_information")> _
		CONTAINER = 30100
		<ma_Description("Article_information")> _
		ARTICLE = 30110
		<ma_Description("Groninger_I_information")> _
		GRONINGER_I = 30500
		<ma_Description("TankCleaning_invoicing")> _
		TANKCLEANING_INVOICING = 30600
		<ma_Description("TankCleaning_information")> _
		TANKCLEANING_INFORMATION = 30700
		<ma_Description("Mundo_information")> _
		MUNDO_INFORMATION = 30800
		<ma_Description("TankCleaning_extra_task")> _
		TANKCLEANING_EXTRATASK = 30900
		<ma_Description("DIBO_I_parameters")> _
		DIBO_I = 31000
		<ma_Description("CTW_heating_program_informatio")> _
		CTW_HEATING_PROGRAM_INFORMATION = 31200
		<ma_Description("Filling")> _
		FILLING = 32000
		<ma_Description("Pricing_information")> _
		PRICING_INFO = 60000
		<ma_Description("WMS_information")> _
		WMS_INFO = 70000
		<ma_Description("PTL_onfiguration")> _
		PTL_CONFIG = 80000
		<ma_Description("Pick_to_light_scanner")> _
		PTL_CONFIG_SCANNER = 80100
		<ma_Description("Pick_to_light_indicator")> _
		PTL_CONFIG_INDICATOR = 80200
		<ma_Description("PTL_extra_info")> _
		PTL_EXTRAINFO = 80500
	End Enum
End Namespace
