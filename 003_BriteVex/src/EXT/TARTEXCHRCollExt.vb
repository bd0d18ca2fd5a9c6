' Serializable subclass of BASE.TARTEXCHRCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTEXCHRCollExt
    Inherits BASE.TARTEXCHRCollBase

End Class
End Namespace
