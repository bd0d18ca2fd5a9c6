' One-bit flag set: NoBypass is 0 and BypassPriceChecking is the lowest bit (1).
Imports DrameLia_TYPES.ATT
Namespace ENUMS
	<Flags()> _
	Public Enum TARTTransFlagSet1Enum As Short
		NoBypass = 0
		BypassPriceChecking = 1
	End Enum

End Namespace
