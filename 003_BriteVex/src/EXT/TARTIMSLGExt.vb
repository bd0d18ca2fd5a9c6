' Serializable subclass of BASE.TARTIMSLGBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMSLGExt
    Inherits BASE.TARTIMSLGBase

End Class
End Namespace
