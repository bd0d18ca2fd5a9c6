' Comparison operators coded 0 to 4, Equals being the default zero value.
Imports DrameLia_TYPES.ATT

Namespace ENUMS
	Public Enum TARTSARULMaskEnum As Short
		Equals = 0
		GreaterThanAndEquals = 1
		GreaterThan = 2
		LessThanAndEquals = 3
		LessThan = 4
	End Enum
End Namespace
