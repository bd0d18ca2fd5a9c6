' Names the pointer kinds as text codes, with XXX for the root.
Namespace CD

Public Class TCDARTPointer

    Public Const cArticleId As String = "ArticId"

    Public Const cGroupId As String = "GroupId"

    Public Const cRoot As String = "XXX"

End Class

End Namespace
