' Serializable subclass of BASE.TARTBRSUPCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES
Imports LyMNM_TOOLS_TYPES.BASE

Namespace EXT
<Serializable()> Public Class TARTBRSUPCollExt
    Inherits BASE.TARTBRSUPCollBase

End Class
End Namespace
