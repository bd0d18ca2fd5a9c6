' Serializable subclass that adds no members and takes all of its behaviour from its base.
Namespace EXT
    <Serializable()> _
    Public Class TORDPREASCollObsExt
        Inherits BrinoDex.BASE.TORDPREASCollObsBase

    End Class
End Namespace
