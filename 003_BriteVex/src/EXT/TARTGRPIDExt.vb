' Serializable subclass of BASE.TARTGRPIDBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTGRPIDExt
    Inherits BASE.TARTGRPIDBase

End Class
End Namespace
