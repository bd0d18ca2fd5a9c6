' Serializable subclass of BASE.TARTEXCHGBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTEXCHGExt
    Inherits BASE.TARTEXCHGBase

End Class
End Namespace
