' Extension class that adds nothing to its base except a constructor that forwards to the base.
Imports WellaVan.BASE

Namespace EXT

  Public Class TGLBDomaiExt

    Inherits TGLBDomaiBase

#Region " Public Constructor "

    Public Sub New()
      MyBase.New()

    End Sub

#End Region

  End Class

End Namespace
