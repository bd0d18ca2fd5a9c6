' Serializable subclass of BASE.TARTEXCHRBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTEXCHRExt
    Inherits BASE.TARTEXCHRBase

End Class
End Namespace
