' Serializable subclass of BASE.TARTBRLANCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBrlanCollExt
    Inherits BASE.TARTBRLANCollBase

End Class
End Namespace
