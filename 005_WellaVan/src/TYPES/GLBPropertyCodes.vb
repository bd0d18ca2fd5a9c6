Namespace TYPES

	''' <summary>
	''' Property data types by short code; the values are those of the property part's
	''' TPRPPropertyDataTypeEnum (DateCust, String, Decimal).
	''' </summary>
	Public Enum PRPDTP As Long
		[DATE] = 7
		DEC2 = 9
		CRCY = DEC2
		QTUOM_2 = DEC2
		TEXT = 45
	End Enum

	''' <summary>
	''' Property default indicator (DefaultInd).
	''' </summary>
	Public Class PRPDTI
		Public Const NON_DEFAULT As Char = "F"c
	End Class

	''' <summary>
	''' Property mandatory indicator (IsMandatory); not mandatory is the empty Char.
	''' </summary>
	Public Class PRPDTM
		Public Const NON_MANDATORY As Char = Nothing
	End Class

End Namespace
