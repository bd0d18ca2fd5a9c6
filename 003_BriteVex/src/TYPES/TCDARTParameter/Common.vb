' Groups two public GUID-string constants so other code can refer to them by name.
Namespace TYPES.TCDARTParameter
	Public Class Common
		Public Const cART_RemanteUsername As String = "{C5D73FCC-47A2-47DF-B883-32EA9DEACE64}"
		Public Const cART_RemantePassword As String = "{F9041551-FF7B-4CEF-8745-7F554B4C1665}"
	End Class

End Namespace
