' Text codes for the pointer tables, article or group, with XXX for the root.
Namespace CD

Public Class TCDARTPointerTable

    Public Const cArticleArticle As String = "ARTARTIC"

    Public Const cArticleGroup As String = "ARTGROUP"

    Public Const cRoot As String = "XXX"

End Class

End Namespace
