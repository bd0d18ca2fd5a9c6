' Holds a language, a country and a list of article names; the constructor sets each to an empty
' value so none starts as Nothing.
Imports System.Collections.ObjectModel

Public Class GetAlternativesDoWorkEventArgs

  Public Sub New()
    Clear()
  End Sub

  Private Sub Clear()
    Language = String.Empty
    Country = String.Empty
    ArticleNames = New ObservableCollection(Of String)
  End Sub

  Public Property Language As String
  Public Property Country As String
  Public Property ArticleNames As ObservableCollection(Of String)

End Class
