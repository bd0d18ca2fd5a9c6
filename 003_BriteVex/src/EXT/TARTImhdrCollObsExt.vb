' Serializable subclass of BASE.TARTIMHDRCollObsBase whose single constructor just calls the base
' constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTImhdrCollObsExt
    Inherits BASE.TARTIMHDRCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub


#End Region

End Class
End Namespace
