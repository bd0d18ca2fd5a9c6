' Serializable subclass of BASE.TARTCURCDCollObsBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCURCDCollObsExt
    Inherits BASE.TARTCURCDCollObsBase


End Class
End Namespace
