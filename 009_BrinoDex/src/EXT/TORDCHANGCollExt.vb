' Serializable subclass that adds no members to BASE.TORDCHANGCollBase.
Namespace EXT

<Serializable()> _
Public Class TORDCHANGCollExt
    Inherits BASE.TORDCHANGCollBase

End Class
End Namespace
