' Serializable subclass of BASE.TARTBARCTBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBARCTExt
    Inherits BASE.TARTBARCTBase

End Class
End Namespace
