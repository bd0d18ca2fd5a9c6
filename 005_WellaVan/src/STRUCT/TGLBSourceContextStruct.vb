Namespace STRUCT
	''' <summary>
	''' As a structure, assignment copies both strings. Serializable allows runtime serialization.
	''' </summary>
	<System.Serializable()> _
Public Structure TGLBSourceContextStruct

		''' <summary>
		''' ID of the sender system (default: actual machine name)
		''' </summary>
		Property SourceId As String

		''' <summary>
		''' Current user
		''' </summary>
		Property UserName As String

	End Structure

End Namespace
