' Serializable subclass of BASE.TARTCATEG00CollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCateg00CollExt
    Inherits BASE.TARTCATEG00CollBase

End Class
End Namespace
