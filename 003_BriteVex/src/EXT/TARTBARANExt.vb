' Serializable subclass of BASE.TARTBARANBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBARANExt
    Inherits BASE.TARTBARANBase

End Class
End Namespace
