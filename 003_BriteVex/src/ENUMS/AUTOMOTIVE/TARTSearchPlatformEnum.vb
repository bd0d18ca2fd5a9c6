' Short platform codes 0 to 6, each with a ma_Description, 0 being Undefined.
Imports DrameLia_TYPES.[ATT]
Namespace ENUMS.AUTOMOTIVE
	Public Enum TARTSearchPlatformEnum As Short
		<ma_Description("Undefined")> _
		Undefined = 0
		<ma_Description("Local")> _
		Local = 1
		<ma_Description("Informex")> _
		Informex = 2
		<ma_Description("YQService")> _
		YQService = 3
		''' <summary>
		''' [NOTHING] shares the value 0 with Undefined, so converting 0 back to a name may give
		''' either.
		''' </summary>
		<ma_Description("Undefined")> _
		[NOTHING] = Undefined
		<ma_Description("Automotive")> _
		AUTOMOTIVE = 4
		<ma_Description("Mechanical")> _
		MECHANICAL = 5
		<ma_Description("Peugeot_Citroen")> _
		Peugeot_Citroen = 6
	End Enum
End Namespace
