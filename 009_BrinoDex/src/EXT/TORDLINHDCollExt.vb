' Serializable subclass that adds no members to BASE.TORDLINHDCollBase.
Namespace EXT


<Serializable()> _
Public Class TORDLINHDCollExt
    Inherits BASE.TORDLINHDCollBase

End Class
End Namespace
