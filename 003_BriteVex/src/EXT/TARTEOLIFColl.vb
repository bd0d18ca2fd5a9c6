' Collection and observable-collection extension types that declare no members of their own.
Namespace EXT
<Serializable()> Public Class TARTEOLIFCollExt
    Inherits BASE.TARTEOLIFCollBase
End Class

<Serializable()> Public Class TARTEOLIFCollObsExt
    Inherits BASE.TARTEOLIFCollObsBase
End Class

End Namespace
