' Serializable subclass of BASE.TARTIMPCHBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTImpchExt
    Inherits BASE.TARTIMPCHBase

End Class
End Namespace
