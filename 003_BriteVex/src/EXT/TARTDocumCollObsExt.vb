' Serializable subclass of BASE.TARTDOCUMCollObsBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTDocumCollObsExt
    Inherits BASE.TARTDOCUMCollObsBase

End Class
End Namespace
