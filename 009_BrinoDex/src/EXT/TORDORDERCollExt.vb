' Declares a serializable order collection adding nothing to its base.
Namespace EXT
<Serializable>
Public Class TORDORDERCollExt
    Inherits BrinoDex.BASE.TORDORDERCollBase
End Class
End Namespace
