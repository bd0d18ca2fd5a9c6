Imports DrameLia_TYPES.ATT

Namespace ENUMS
	Public Enum TARTReplaAlterSearchEnum As Short
		''' <summary>
		''' Values 2 and 3 add alternative lookups on top of what value 1 searches.
		''' </summary>
		Artic_Id = 1
		'Also search for alternatives based on ReplaAlter_Id
		Artic_And_ReplaAlter_Id = 2
		'Also search for alternatives based on ReplaAlterId. If datatype is String, then only search engine is used to search on main description.
		Artic_ReplaAlterId = 3
	End Enum
End Namespace
