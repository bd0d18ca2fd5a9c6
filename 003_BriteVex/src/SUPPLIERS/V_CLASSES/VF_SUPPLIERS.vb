' Closes the generic F_ADO over B_SUPPLIERS, giving supplier code a named, non-generic type.
Imports BriteVex.SUPPLIERS.M_CLASSES
Imports BriteVex.SUPPLIERS.V_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils
Imports LyMNM01T.M
Namespace SUPPLIERS.V_CLASSES


#Region "Business Classes"

Public Class VF_SUPPLIERS
    Inherits F_ADO(Of B_SUPPLIERS)
End Class

#End Region

End Namespace
