' Extension of TARTRelahCollBase with no members and no Serializable attribute.
Imports BriteVex.BASE

Namespace EXT

  Public Class TARTRelahCollExt
    Inherits TARTRelahCollBase

  End Class
End Namespace
