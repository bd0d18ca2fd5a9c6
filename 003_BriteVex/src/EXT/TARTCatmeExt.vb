' Serializable subclass of BASE.TARTCATMEBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCatmeExt
    Inherits BASE.TARTCATMEBase

End Class
End Namespace
