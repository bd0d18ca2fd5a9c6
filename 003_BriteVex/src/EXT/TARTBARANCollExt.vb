' Serializable subclass of BASE.TARTBARANCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBARANCollExt
    Inherits BASE.TARTBARANCollBase

End Class
End Namespace
