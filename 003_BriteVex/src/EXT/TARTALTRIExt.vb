' Serializable subclass of BASE.TARTALTRIBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTALTRIExt
    Inherits BASE.TARTALTRIBase


End Class
End Namespace
