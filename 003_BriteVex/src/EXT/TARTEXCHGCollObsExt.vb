' Serializable subclass of BASE.TARTEXCHGCollObsBase whose single constructor just calls the base
' constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTEXCHGCollObsExt
    Inherits BASE.TARTEXCHGCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
