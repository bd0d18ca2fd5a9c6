' Serializable subclass of BASE.TARTIMHDRBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTImhdrExt
    Inherits BASE.TARTIMHDRBase

End Class
End Namespace
