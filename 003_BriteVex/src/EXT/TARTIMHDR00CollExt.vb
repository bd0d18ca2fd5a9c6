' Serializable subclass of BASE.TARTIMHDR00CollBase that declares no members of its own.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMHDR00CollExt
    Inherits BASE.TARTIMHDR00CollBase

End Class
End Namespace
