''' <summary>
''' Gives this domain's identifier as a fixed text value, hiding the base's.
''' </summary>
Public Class DomainInfo
  Inherits WellaVan.GLBDomainInfo

  Public Overloads Shared ReadOnly Property DomainUid As String
      Get
          Return "{E5151143-F9CF-4CA1-B1F1-E205721ACF7D}"
      End Get
  End Property

End Class
