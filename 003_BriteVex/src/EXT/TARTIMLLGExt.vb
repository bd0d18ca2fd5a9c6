' Serializable subclass of BASE.TARTIMLLGBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMLLGExt
    Inherits BASE.TARTIMLLGBase

End Class
End Namespace
