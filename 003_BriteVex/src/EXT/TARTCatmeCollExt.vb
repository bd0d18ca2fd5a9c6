' Serializable subclass of BASE.TARTCATMECollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCatmeCollExt
    Inherits BASE.TARTCATMECollBase

End Class
End Namespace
