' Serializable subclass of BASE.TARTIMHDRCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTImhdrCollExt
    Inherits BASE.TARTIMHDRCollBase


End Class
End Namespace
