' Serializable subclass of BASE.TARTBRLANBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBrlanExt
    Inherits BASE.TARTBRLANBase

End Class
End Namespace
