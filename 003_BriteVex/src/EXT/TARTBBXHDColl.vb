' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTBBXHDCollExt
    Inherits BASE.TARTBBXHDCollBase
End Class

<Serializable()> Public Class TARTBBXHDCollObsExt
    Inherits BASE.TARTBBXHDCollObsBase
End Class
End Namespace
