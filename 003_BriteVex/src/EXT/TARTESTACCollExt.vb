' Serializable subclass of BASE.TARTESTACCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTESTACCollExt
    Inherits BASE.TARTESTACCollBase

End Class
End Namespace
