Imports WellaVan.ENUMS

Namespace TYPES
	''' <summary>
	''' Type: Codes für die Statusleiste
	''' </summary>
	Public Class GLBStatusBarType
		''' <summary>
		''' Hinzufügen von Command und Value für die Übergabe in der Statusleiste
		''' </summary>
		''' <param name="pCommand">Command  <see cref="WellaVan.ENUMS.GLBStatusModeEnum">Status</see></param>
		''' <param name="pValue">Value</param>
		''' <returns>String mit Command und Value sowie ein Trennzeichen für mehrfach Register</returns>
		Public Shared Function AddCommandValue(ByVal pCommand As String, ByVal pValue As String) As String
			' AddCommandValue("Mode", "2") gives "Mode=2|#|". The trailing "|#|" separates
			' entries, so results can be concatenated to pass several registers at once.
			Dim myResult As String = String.Format("{0}={1}|#|", pCommand, pValue)
			Return myResult
		End Function
	End Class

	''' <summary>
	''' Type definiert die einen Status in der Statusleiste
	''' </summary>
	Public Class GLBStatusInfoType
		Public Property StatusDescription As String
	End Class

	''' <summary>
	''' Type sammelt die Status-Texte die in der Statusleiste angezeigt werden (über ein SHORT als KEY)
	''' </summary>
	Public Class GLBStatusDescriptionType
		''' <summary>
		''' Konstructor
		''' </summary>
		Public Sub New()
			' Created here so that adding and looking up never meet a Nothing dictionary unless
			' the property is reassigned.
			StatusHandlerDict = New Dictionary(Of Short, GLBStatusInfoType)
		End Sub

		Public Property StatusHandlerDict As Dictionary(Of Short, GLBStatusInfoType)


		''' <summary>
		''' Add new status with for a status handler
		''' </summary>
		''' <param name="pKey">Key-Identifier for Status Handler</param>
		''' <returns>0 ... OK | -1 ... Already exist</returns>
		Public Function AddErrorInfo(ByVal pKey As Short, ByVal pStatusInfo As GLBStatusInfoType) As Short

			' Returns -1 on a duplicate key and keeps the existing entry. On success the function
			' ends without Return, so it yields 0.
			If StatusHandlerDict.ContainsKey(pKey) = False Then
				StatusHandlerDict.Add(pKey, pStatusInfo)
			Else
				Return -1
			End If

		End Function


		''' <summary>
		''' Achtung!!! Die pDescription zugeordnet: Die Die Beschreibung, die auch im Fenster bei Help angezeigt wird!!!
		''' </summary>
		Public Function AddErrorInfo(ByVal pKey As Short, ByVal pDescription As String, ByVal pHelp As String) As Short
			Dim myStatusInfo As New GLBStatusInfoType
			myStatusInfo.StatusDescription = pDescription

			If StatusHandlerDict.ContainsKey(pKey) = False Then
				StatusHandlerDict.Add(pKey, myStatusInfo)
			Else
				Return -1
			End If

		End Function


		Public Function GetInfo(ByVal pKey As String) As GLBStatusInfoType
			Dim myInfo As New GLBStatusInfoType

			' CShort throws if pKey is not numeric or lies outside -32768..32767. For an unknown
			' key, TryGetValue overwrites myInfo with Nothing, so callers must check for Nothing.
			StatusHandlerDict.TryGetValue(CShort(pKey), myInfo)


			Return myInfo

		End Function



	End Class

End Namespace
