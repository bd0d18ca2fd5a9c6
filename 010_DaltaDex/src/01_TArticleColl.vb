' Two article collections: a plain one and a serializable observable one. DeepClone on the
' observable one fills a new collection with each article's DeepClone result instead of the same
' references.
Option Strict On
Option Explicit On

Imports System.Collections.ObjectModel

Public Class TArticleCollType
  Inherits Collection(Of TArticleType)

  Public Sub New()
    MyBase.New()
  End Sub

End Class

<Serializable>
Public Class TArticleCollObsType
  Inherits ObservableCollection(Of TArticleType)

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal collection As IEnumerable(Of TArticleType))
    MyBase.New(collection)
  End Sub

  Public Function DeepClone() As TArticleCollObsType
    Dim vTOutFullCollObsType As New TArticleCollObsType
    For Each s_TArticle As TArticleType In Me
      vTOutFullCollObsType.Add(s_TArticle.DeepClone)
    Next
    Return vTOutFullCollObsType
  End Function

End Class
