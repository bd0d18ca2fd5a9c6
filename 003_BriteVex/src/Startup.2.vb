Imports BriteVex.ARTICLES.V_CLASSES

Partial Public Class Startup

End Class
