Namespace STRUCT
	''' <summary>
	''' Struktur für das Return der Middleware
	''' </summary>
	<System.Serializable()>
	Public Structure TGLBReturnStruct
		''' <summary>
		''' Returncode (0 = OK, > 0 = Error, &lt; 0 = Info)
		''' </summary>
		Public Property ReturnCode As Short

		''' <summary>
		''' Message oder ErrorCode wenn nicht Nummerisch!
		''' </summary>
		Public Property Message As String

		''' <summary>
		''' Ausführliche Fecklerbeschreibung als String oder INfo
		''' </summary>
		Public Property ExMessage As String

		''' <summary>
		''' Fehler-Position (nach AFW; als String mit Komma getrennt)
		''' </summary>
		Public Property Position As String

		''' <summary>
		''' Fehler-Position (FUNCTION)
		''' </summary>
		Public Property PositionFunction As String

		''' <summary>
		''' Returncode, wenn für die AnfrageID ein neuer Primary Key vergeben wird (Hauptanwendung oder Benachrichtigung)
		''' </summary>
		Public Property NewSourceId As String

	End Structure
End Namespace
