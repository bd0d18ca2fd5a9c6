' Serializable subclass of BASE.TARTLOGCHCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTLOGCHCollExt
    Inherits BASE.TARTLOGCHCollBase


End Class
End Namespace
