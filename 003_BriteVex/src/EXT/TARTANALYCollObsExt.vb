' Serializable subclass of BASE.TARTANALYCollObsBase whose single constructor just calls the base
' constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTANALYCollObsExt
    Inherits BASE.TARTANALYCollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub


#End Region

End Class
End Namespace
