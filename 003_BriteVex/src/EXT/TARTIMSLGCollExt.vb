' Serializable subclass of BASE.TARTIMSLGCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMSLGCollExt
    Inherits BASE.TARTIMSLGCollBase

End Class
End Namespace
