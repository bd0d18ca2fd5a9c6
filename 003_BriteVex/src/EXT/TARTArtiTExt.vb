' Subclass of BASE.TARTArtiTBase with no members and no Serializable attribute.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
Public Class TARTArtiTExt
    Inherits BASE.TARTArtiTBase

End Class
End Namespace
