' Serializable subclass of BASE.TARTANALYCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTANALYCollExt
    Inherits BASE.TARTANALYCollBase


End Class
End Namespace
