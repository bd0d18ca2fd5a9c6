' Serializable extension of its base entity type, declaring no members of its own.
Namespace EXT
<Serializable()> Public Class TARTPTLOGExt
    Inherits BASE.TARTPTLOGBase


End Class
End Namespace
