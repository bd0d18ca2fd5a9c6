' Serializable subclass of BASE.TARTIMLLGCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMLLGCollExt
    Inherits BASE.TARTIMLLGCollBase

End Class
End Namespace
