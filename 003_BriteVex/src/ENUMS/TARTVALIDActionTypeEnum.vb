' Integer-backed, unlike the Short enums around it, with AddAction 1 and RemoveAction 2.
Imports DrameLia_TYPES.ATT
Namespace ENUMS
	Public Enum TARTVALIDActionTypeEnum As Integer
		AddAction = 1
		RemoveAction = 2
	End Enum
End Namespace
