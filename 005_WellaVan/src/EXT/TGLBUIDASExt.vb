' Serializable extension class that only forwards construction to its base and adds no members.
Imports WellaVan.BASE

Namespace EXT
  <Serializable()>
  Public Class TGLBUIDASExt

    Inherits TGLBUIDASBase

#Region " Public Constructor "

    Public Sub New()
      MyBase.New()

    End Sub

#End Region

  End Class

End Namespace
