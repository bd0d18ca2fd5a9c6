' Serializable subclass of BASE.TARTCSALECollObsBase whose single constructor just calls the base
' constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCSALECollObsExt
    Inherits BASE.TARTCSALECollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
