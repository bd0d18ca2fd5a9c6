' Bits 1, 2, 4 and 8 combine, e.g. UseForPriceCalculations Or IsPreferredSupplier = 9.
Namespace ENUMS
	<Flags()> _
	Public Enum TARTPudecFlagSet1Enum As Short
		None = 0
		UseForPriceCalculations = 1
		CanAcceptOrders = 2
		HasPostAnnouncement = 4
		IsPreferredSupplier = 8
	End Enum

End Namespace
