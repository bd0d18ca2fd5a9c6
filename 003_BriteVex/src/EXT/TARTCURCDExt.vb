' Serializable subclass of BASE.TARTCURCDBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCURCDExt
    Inherits BASE.TARTCURCDBase

End Class
End Namespace
