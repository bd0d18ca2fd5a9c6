' Extension of the log collection base that adds no members and only forwards to the base
' constructor.
Imports WellaVan.BASE


Namespace EXT
#Region " TLogsCollObs "


  Public Class TGLBLogCollObsExt

    Inherits TGLBLogCollObsBase

#Region " Public Constructor "

    Public Sub New()
      MyBase.New()

    End Sub

#End Region

  End Class

#End Region

End Namespace
