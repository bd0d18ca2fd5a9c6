' Serializable subclass of BASE.TARTIMPLGCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMPLGCollExt
    Inherits BASE.TARTIMPLGCollBase

End Class
End Namespace
