' Routed event arguments that carry one TArticleType with the raised event.
Imports System.Windows

Public Class TArticleEventArgs
  Inherits RoutedEventArgs

  Public Property TArticle As TArticleType

End Class
