' Serializable subclass of BASE.TARTIMPLGCollObsBase whose single parameterless constructor does
' nothing but call the base.
Imports LyBAS_TOOLS_TYPES
Imports BriteVex.BASE

Namespace EXT
<Serializable()> Public Class TARTIMPLGCollObsExt
    Inherits BASE.TARTIMPLGCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
