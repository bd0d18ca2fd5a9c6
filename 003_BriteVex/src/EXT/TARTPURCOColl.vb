' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTPURCOCollExt
    Inherits BASE.TARTPURCOCollBase


End Class

<Serializable()> Public Class TARTPURCOCollObsExt
    Inherits BASE.TARTPURCOCollObsBase


End Class
End Namespace
