' File states ordered 0 to 4, with ErrorInFile set apart at -1.
Namespace ENUMS
	Public Enum TARTPRSMPStateEnum As Short
		FileToImportAuto = 0
		FileIsImportedAuto = 1
		FileIsImortedMan = 2
		FileInProces = 3
		FileHandled = 4
		ErrorInFile = -1
	End Enum
End Namespace
