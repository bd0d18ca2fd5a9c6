' Serializable subclass of BASE.TARTESTACCollObsBase whose single constructor just calls the base
' constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTESTACCollObsExt
    Inherits BASE.TARTESTACCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
