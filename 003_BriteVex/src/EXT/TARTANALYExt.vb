' Serializable subclass of BASE.TARTANALYBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTANALYExt
    Inherits BASE.TARTANALYBase


End Class
End Namespace
