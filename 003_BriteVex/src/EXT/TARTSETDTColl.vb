' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTSETDTCollExt
    Inherits BASE.TARTSETDTCollBase
End Class

<Serializable()> Public Class TARTSETDTCollObsExt
    Inherits BASE.TARTSETDTCollObsBase
End Class
End Namespace
