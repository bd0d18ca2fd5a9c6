' Serializable extension point that adds nothing to its base beyond a forwarding constructor.
Imports WellaVan.BASE

Namespace EXT
<Serializable()>
Public Class TGLBUIDASCollExt

    Inherits TGLBUIDASCollBase

#Region " Public Constructor "
  Public Sub New()
    MyBase.New()

  End Sub

#End Region

  End Class
End Namespace
