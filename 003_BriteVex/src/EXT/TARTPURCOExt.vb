' Serializable extension of its base entity type, declaring no members of its own.
Namespace EXT
<Serializable()> Public Class TARTPURCOExt
    Inherits BASE.TARTPURCOBase


End Class
End Namespace
