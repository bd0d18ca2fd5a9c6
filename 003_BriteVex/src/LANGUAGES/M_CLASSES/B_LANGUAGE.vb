' Sets a language's defaults. The base defaults run first, and a failure there returns False at
' once; only then is ACTIVE set to True.
Imports BriteVex.LANGUAGES.M_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils
Imports LyMNM01T.M
Imports LyPRP01T.PRP_M

Namespace LANGUAGES.M_CLASSES

#Region "Business Classes"
Partial Public Class B_LANGUAGE
	Inherits A_ADO

	Public Overrides Function SET_DEFAULT_VALUES() As Boolean
		'.....................................................................................v.................................v....
		' TASK : SET_DEFAULT_VALUES()
		' IN   : -
		' OUT  : -
		'______________________________________________________________________________________________________________________________

		If Not MyBase.SET_DEFAULT_VALUES() Then Return False

		' Assigned after the base call, so it replaces any ACTIVE value the base set.
		Me.ACTIVE = True

		Return True

	End Function

End Class

#End Region

End Namespace
