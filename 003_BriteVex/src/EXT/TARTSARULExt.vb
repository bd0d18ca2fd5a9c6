' Serializable extension of its base entity type, declaring no members of its own.
Namespace EXT
<Serializable()> Public Class TARTSARULExt
    Inherits BASE.TARTSARULBase

End Class

End Namespace
