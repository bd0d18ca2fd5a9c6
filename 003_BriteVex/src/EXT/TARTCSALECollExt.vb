' Serializable subclass of BASE.TARTCSALECollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCSALECollExt
    Inherits BASE.TARTCSALECollBase

End Class
End Namespace
