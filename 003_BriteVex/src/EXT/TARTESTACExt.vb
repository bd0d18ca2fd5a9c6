' Serializable subclass of BASE.TARTESTACBase that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTESTACExt
    Inherits BASE.TARTESTACBase

End Class
End Namespace
