' Serializable subclass that adds no members and takes all of its behaviour from its base.
Namespace EXT
    <Serializable()> _
    Public Class TORDARCHVCollObsExt
        Inherits BrinoDex.BASE.TORDARCHVCollObsBase

    End Class
End Namespace
