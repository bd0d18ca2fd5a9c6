Namespace EXT
<Serializable()>
Partial Public Class TORDESTMGCollExt
    Inherits BrinoDex.BASE.TORDESTMGCollBase

End Class

<Serializable()>
Partial Public Class TORDESTMGCollObsExt
    Inherits BrinoDex.BASE.TORDESTMGCollObsBase

End Class

<Serializable()>
Partial Public Class TORDESTMGExt
    Inherits BrinoDex.BASE.TORDESTMGBase

End Class

End Namespace
