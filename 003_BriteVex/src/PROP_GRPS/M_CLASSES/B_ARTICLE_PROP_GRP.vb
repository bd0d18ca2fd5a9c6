Imports LyGLB00T.Errors
Imports LyGLB00T.Utils
Imports LyMNM01T.M
Imports LyPRP01T.PRP_M

Namespace PROP_GRPS.M_CLASSES

#Region "Business Classes"
Partial Public Class B_ARTICLE_PROP_GRP
    Inherits A_ADO

End Class
#End Region

End Namespace
