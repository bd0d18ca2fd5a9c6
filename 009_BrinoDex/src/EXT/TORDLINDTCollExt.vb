' Serializable subclass that adds no members to BASE.TORDLINDTCollBase.
Namespace EXT


<Serializable()> _
Public Class TORDLINDTCollExt
    Inherits BASE.TORDLINDTCollBase

End Class
End Namespace
