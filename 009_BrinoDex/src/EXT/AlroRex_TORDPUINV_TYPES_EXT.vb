Namespace EXT
<Serializable()>
Partial Public Class TORDPUINVCollExt
    Inherits BrinoDex.BASE.TORDPUINVCollBase

End Class

<Serializable()>
Partial Public Class TORDPUINVCollObsExt
    Inherits BrinoDex.BASE.TORDPUINVCollObsBase

End Class

<Serializable()>
Partial Public Class TORDPUINVExt
    Inherits BrinoDex.BASE.TORDPUINVBase

End Class

End Namespace
