' Article collections: a plain Collection, and an ObservableCollection whose DeepClone builds a
' new list holding each item's own DeepClone, so the items are not shared with the source.
Imports System.Collections.ObjectModel

Public Class TArticleCollType
    Inherits Collection(Of TArticleType)
End Class

Public Class TArticleCollObsType
    Inherits ObservableCollection(Of TArticleType)

    Public Function DeepClone() As TArticleCollObsType
        Dim lClonedArticleCollObsType As TArticleCollObsType = New TArticleCollObsType
        For Each lArticleType As TArticleType In Me
            lClonedArticleCollObsType.Add(lArticleType.DeepClone)
        Next
        Return lClonedArticleCollObsType
    End Function

End Class
