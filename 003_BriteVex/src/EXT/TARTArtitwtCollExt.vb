' Serializable subclass of BASE.TARTARTITWTCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTArtitwtCollExt
    Inherits BASE.TARTARTITWTCollBase

End Class
End Namespace
