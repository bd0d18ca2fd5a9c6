' Parameter groups and the parameter ids inside them, all Long-backed. Each PARPARGR value equals
' the first id of the same-named enum in ENUMS.PAR.ART.PARPA, e.g. REPOSITORY 7000 and CentralPath
' 7000, and the ids in a group count up from there.
Imports DrameLia_TYPES.ATT
Namespace ENUMS.PAR.ART
	Public Enum PARPARGR As Long
		<ma_Description("General")> _
		GENERAL = 1000
		<ma_Description("Search")> _
		SEARCH = 2000
		<ma_Description("Purchase")> _
		PURCHASE = 3000
		<ma_Description("Sales")> _
		SALES = 4000
		<ma_Description("Translations")> _
		TRANSLATIONS = 5000
		<ma_Description("Replacements")> _
		REPLACEMENTS = 6000
		<ma_Description("Repository")> _
		REPOSITORY = 7000
	End Enum
End Namespace
Namespace ENUMS.PAR.ART.PARPA
	Public Enum GENERAL As Long
		<ma_Description("Default_group_id0")> _
		DefaultGroupId = 1000
		<ma_Description("Repository_path")> _
		RepositoryPath = 1001
		<ma_Description("Article_image_path")> _
		ArticleImagePath = 1002
		<ma_Description("Short_code_prefix")> _
		ShortCodePrefix = 1003
	End Enum
	''' <summary>
	''' Nine ids, 7000 to 7008, so VersionBackupCount is the group value plus 8.
	''' </summary>
	Public Enum REPOSITORY As Long
		<ma_Description("Central_path")> _
		CentralPath = 7000
		<ma_Description("Client_path")> _
		ClientPath = 7001
		<ma_Description("Server_path")> _
		ServerPath = 7002
		<ma_Description("ETL_path")> _
		ETLPath = 7003
		<ma_Description("Work_path")> _
		WorkPath = 7004
		<ma_Description("Languages")> _
		Languages = 7005
		<ma_Description("Release_limit")> _
		ReleaseLimit = 7006
		<ma_Description("Version_backup_days")> _
		VersionBackupDays = 7007
		<ma_Description("Version_backup_count")> _
		VersionBackupCount = 7008
	End Enum
End Namespace
