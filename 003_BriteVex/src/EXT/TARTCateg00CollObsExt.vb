' Subclass of BASE.TARTCATEG00CollObsBase whose parameterless constructor only calls the base.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
Public Class TARTCateg00CollObsExt
    Inherits BASE.TARTCATEG00CollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub


#End Region

End Class
End Namespace
