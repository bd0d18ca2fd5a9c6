' Serializable subclass of BASE.TARTEXCHGCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTEXCHGCollExt
    Inherits BASE.TARTEXCHGCollBase

End Class
End Namespace
