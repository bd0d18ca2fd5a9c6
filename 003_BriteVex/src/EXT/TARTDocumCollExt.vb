' Serializable subclass of BASE.TARTDOCUMCollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTDocumCollExt
    Inherits BASE.TARTDOCUMCollBase

End Class
End Namespace
