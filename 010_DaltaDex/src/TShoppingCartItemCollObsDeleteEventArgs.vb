' Routed event arguments carrying a collection of shopping cart items; the constructor sets an
' empty collection so it does not start as Nothing.
Imports System.Windows

Public Class TShoppingCartItemCollObsDeleteEventArgs
  Inherits RoutedEventArgs

  Public Sub New()
    Clear()
  End Sub

  Private Sub Clear()
    TShoppingCartItemCollObs = New TShoppingCartItemCollObsType
  End Sub

  Public Property TShoppingCartItemCollObs As TShoppingCartItemCollObsType

End Class
