' Serializable subclass of BASE.TARTDCGRPCollObsBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTDCGRPCollObsExt
    Inherits BASE.TARTDCGRPCollObsBase

End Class
End Namespace
