' Serializable subclass of BASE.TARTIMPCHCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTImpchCollExt
    Inherits BASE.TARTIMPCHCollBase

End Class
End Namespace
