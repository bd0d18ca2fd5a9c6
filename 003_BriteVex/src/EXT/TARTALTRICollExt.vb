' Serializable subclass of BASE.TARTALTRICollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTALTRICollExt
    Inherits BASE.TARTALTRICollBase


End Class
End Namespace
