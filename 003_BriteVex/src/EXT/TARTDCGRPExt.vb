' Serializable subclass of BASE.TARTDCGRPBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTDCGRPExt
    Inherits BASE.TARTDCGRPBase

End Class
End Namespace
