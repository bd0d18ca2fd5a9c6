' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTPTLOGCollExt
    Inherits BASE.TARTPTLOGCollBase
End Class

<Serializable()> Public Class TARTPTLOGCollObsExt
    Inherits BASE.TARTPTLOGCollObsBase
End Class
End Namespace
