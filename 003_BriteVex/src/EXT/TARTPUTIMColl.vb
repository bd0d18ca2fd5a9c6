' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTPUTIMCollExt
    Inherits BASE.TARTPUTIMCollBase

End Class

<Serializable()> Public Class TARTPUTIMCollObsExt
    Inherits BASE.TARTPUTIMCollObsBase

End Class

End Namespace
