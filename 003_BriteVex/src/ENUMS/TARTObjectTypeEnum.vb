' Listed article-first, but cGroup is 0, so the default value is cGroup.
Imports DrameLia_TYPES.ATT

Namespace ENUMS
	Public Enum TARTObjectTypeEnum As Short
		cArticle = 1
		cGroup = 0
	End Enum
End Namespace
