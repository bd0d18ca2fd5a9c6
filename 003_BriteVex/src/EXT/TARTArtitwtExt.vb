' Serializable subclass of BASE.TARTARTITWTBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTArtitwtExt
    Inherits BASE.TARTARTITWTBase

End Class
End Namespace
