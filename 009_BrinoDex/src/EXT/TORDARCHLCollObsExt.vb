' Serializable subclass that adds no members and takes all of its behaviour from its base.
Namespace EXT
    <Serializable()> _
    Public Class TORDARCHLCollObsExt
        Inherits BrinoDex.BASE.TORDARCHLCollObsBase

    End Class
End Namespace
