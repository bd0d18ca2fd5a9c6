' Subclass of BASE.TARTARTIHBase with no members and no Serializable attribute.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
Public Class TARTArtihExt
    Inherits BASE.TARTARTIHBase


End Class
End Namespace
