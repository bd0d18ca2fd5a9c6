' Serializable subclass of BASE.TARTBARCTCollObsBase whose single constructor just calls the base
' constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBARCTCollObsExt
    Inherits BASE.TARTBARCTCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
