' Serializable subclass of BASE.TARTCURCDCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCURCDCollExt
    Inherits BASE.TARTCURCDCollBase


End Class
End Namespace
