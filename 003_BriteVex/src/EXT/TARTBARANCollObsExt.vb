' Serializable subclass of BASE.TARTBARANCollObsBase whose single constructor just calls the base
' constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBARANCollObsExt
    Inherits BASE.TARTBARANCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
