' Supplier business type on A_ADO; this declaration adds no members.
Imports BriteVex.SUPPLIERS.M_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils
Imports LyMNM01T.M
Namespace SUPPLIERS.M_CLASSES


#Region "Business Classes"

Public Class B_SUPPLIERS
    Inherits A_ADO
End Class

#End Region

End Namespace
