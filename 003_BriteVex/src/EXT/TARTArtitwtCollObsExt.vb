' Subclass of BASE.TARTARTITWTCollObsBase whose parameterless constructor only calls the base.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
Public Class TARTArtitwtCollObsExt
    Inherits BASE.TARTARTITWTCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
