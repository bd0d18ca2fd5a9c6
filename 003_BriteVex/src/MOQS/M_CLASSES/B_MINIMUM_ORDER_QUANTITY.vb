Imports BriteVex.MOQS.M_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils
Imports LyMNM01T.M

Namespace MOQS.M_CLASSES

'#TABLE NAME IS DEFINED IN M.LG

#Region "Business Classes"
Partial Public Class B_MINIMUM_ORDER_QUANTITY
	Inherits A_ADO

End Class

#End Region

End Namespace
