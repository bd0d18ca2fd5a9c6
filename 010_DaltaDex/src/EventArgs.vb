' Data carriers passed with events; the two types deriving from RoutedEventArgs can be raised as
' WPF routed events, while the others are plain objects.
Imports System.Collections.ObjectModel
Imports System.Windows

Public Class GetStockInformationDoWorkEventArgs
  Public Property ArticleCategoryId As Long

  Public Property ArticleNames As ObservableCollection(Of String)


  Public Sub New()
    Clear()
  End Sub

  ''' <summary>
  ''' Starts the category at 0 and gives a new empty name list, so handlers can add names without
  ''' checking for Nothing.
  ''' </summary>
  Private Sub Clear()
    ArticleCategoryId = 0
    ArticleNames = New ObservableCollection(Of String)
  End Sub

End Class

Public Class TLoadLicenseEventArgs
  Inherits RoutedEventArgs

  Public Property FilePath As String

End Class

Public Class TRequestLicenseEventArgs
  Inherits RoutedEventArgs

  Public Property DeviceName As String

  Public Property WindowsUsername As String

  Public Property CountryCode As String

  Public Property VATNumber As String
End Class

Public Class TShoppingCartItemQuantityChangedEventArgs

  Public Property TShoppingCartItem As TShoppingCartItemType

  Public Property NewQuantity As System.Int16

  Public Property OldQuantity As System.Int16

End Class
