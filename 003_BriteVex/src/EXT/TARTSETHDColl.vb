' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTSETHDCollExt
    Inherits BASE.TARTSETHDCollBase


End Class

<Serializable()> Public Class TARTSETHDCollObsExt
    Inherits BASE.TARTSETHDCollObsBase


End Class
End Namespace
