' Serializable subclass of BASE.TARTBARCTCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTBARCTCollExt
    Inherits BASE.TARTBARCTCollBase

End Class
End Namespace
