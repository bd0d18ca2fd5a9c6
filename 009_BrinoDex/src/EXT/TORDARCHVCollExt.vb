' Serializable subclass that adds no members and takes all of its behaviour from its base.
Namespace EXT
    <Serializable()> _
    Public Class TORDARCHVCollExt
        Inherits BrinoDex.BASE.TORDARCHVCollBase

    End Class
End Namespace
