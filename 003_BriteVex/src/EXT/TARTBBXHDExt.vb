' Serializable extension of its base entity type, declaring no members of its own.
Namespace EXT
<Serializable()> Public Class TARTBBXHDExt
    Inherits BASE.TARTBBXHDBase

End Class

End Namespace
