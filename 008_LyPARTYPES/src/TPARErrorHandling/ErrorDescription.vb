' Gives this library its own error description type, adding nothing.
Namespace TPARErrorHandling
Public Class ErrorDescription
  Inherits WellaVan.TYPES.GLBErrorDescriptionType


End Class
End Namespace
