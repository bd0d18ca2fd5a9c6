' Subclass of BASE.TARTARTIHCollBase with no members and no Serializable attribute.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
Public Class TARTArtihCollExt
    Inherits BASE.TARTARTIHCollBase


End Class
End Namespace
