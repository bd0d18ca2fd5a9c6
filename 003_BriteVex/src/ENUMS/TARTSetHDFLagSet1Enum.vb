' Flag set with one bit; None (0) means WaitForExtraProperties is clear.
Imports DrameLia_TYPES.ATT

Namespace ENUMS
	<Flags()> _
	Public Enum TARTSETHDFlagSet1Enum As Short
		None = 0
		WaitForExtraProperties = 1
	End Enum
End Namespace
