' Serializable subclass of BASE.TARTDCGRPCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTDCGRPCollExt
    Inherits BASE.TARTDCGRPCollBase

End Class
End Namespace
