' Extension of TARTRelahBase with no members and no Serializable attribute.
Imports BriteVex.BASE

Namespace EXT

    Public Class TARTRelahExt
        Inherits TARTRelahBase

    End Class
End Namespace
