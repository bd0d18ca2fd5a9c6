' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTSARULCollExt
    Inherits BASE.TARTSARULCollBase

End Class

<Serializable()> Public Class TARTSARULCollObsExt
    Inherits BASE.TARTSARULCollObsBase

End Class

End Namespace
