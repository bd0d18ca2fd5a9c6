' Serializable subclass of BASE.TARTIMHDR00CollObsBase whose single constructor just calls the
' base constructor.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMHDR00CollObsExt
    Inherits BASE.TARTIMHDR00CollObsBase

#Region "Constructor"

    Sub New()
        MyBase.New()

    End Sub

#End Region

End Class
End Namespace
