' Serializable subclass of BASE.TARTGRPIDCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTGRPIDCollExt
    Inherits BASE.TARTGRPIDCollBase

End Class
End Namespace
