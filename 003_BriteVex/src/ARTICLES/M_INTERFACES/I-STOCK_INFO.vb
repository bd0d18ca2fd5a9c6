' Stock info base types: the global one only inherits the date range, and the repository one adds
' a repository name.
Imports BriteVex.INTERFACES.PERIODS.M_CLASSES
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils
Imports BriteVex.My.Resources
Namespace ARTICLES.M_INTERFACES
Partial Public Class B_I_STOCK_GLOBAL_INFO
    Inherits B_I_FROM_TO_DATE
End Class

Partial Public Class B_I_STOCK_REPOSITORY_INFO
    Inherits B_I_STOCK_GLOBAL_INFO

    Public Property REPOSITORY As String

End Class

End Namespace
