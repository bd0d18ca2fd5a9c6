' Serializable subclass that adds no members and takes all of its behaviour from its base.
Namespace EXT
    <Serializable()> _
    Public Class TORDARCHLCollExt
        Inherits BrinoDex.BASE.TORDARCHLCollBase

    End Class
End Namespace
