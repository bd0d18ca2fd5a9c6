' Serializable subclass of BASE.TARTIMRLGCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMRLGCollExt
    Inherits BASE.TARTIMRLGCollBase

End Class
End Namespace
