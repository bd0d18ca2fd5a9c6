' Serializable subclass of BASE.TARTCATEG00Base that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTCateg00Ext
    Inherits BASE.TARTCATEG00Base

End Class
End Namespace
