' Routed event arguments that carry an article and a shopping cart item together.
Imports System.Windows

Public Class TSwapWithAlternativeEventArgs
  Inherits RoutedEventArgs

  Public Property TArticle As TArticleType
  Public Property TShoppingCartItem As TShoppingCartItemType

End Class
