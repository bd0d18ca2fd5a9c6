Namespace EXT
<Serializable()>
Partial Public Class TORDPREANCollExt
	Inherits BrinoDex.BASE.TORDPREANCollBase

End Class

<Serializable()>
Partial Public Class TORDPREANCollObsExt
	Inherits BrinoDex.BASE.TORDPREANCollObsBase

End Class

End Namespace
