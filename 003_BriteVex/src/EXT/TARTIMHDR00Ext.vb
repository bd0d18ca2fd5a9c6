' Serializable subclass of BASE.TARTIMHDR00Base that declares nothing beyond what it inherits.
Imports LyBAS_TOOLS_TYPES

Namespace EXT
<Serializable()> Public Class TARTIMHDR00Ext
    Inherits BASE.TARTIMHDR00Base

End Class
End Namespace
