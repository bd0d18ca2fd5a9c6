' Serializable subclass of BASE.TARTBRSUPCollObsBase whose parameterless constructor only calls
' the base; TARTSETHDExt creates one of these for each set header.
Imports LyBAS_TOOLS_TYPES
Imports LyMNM_TOOLS_TYPES.BASE
Imports LyMNM_TOOLS_TYPES.TOOLS
Imports BriteVex.BASE

Namespace EXT
<Serializable()> Public Class TARTBRSUPCollObsExt
    Inherits BASE.TARTBRSUPCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub


#End Region

End Class
End Namespace
