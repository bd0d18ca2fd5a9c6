' Serializable subclass that adds no members and takes all of its behaviour from its base.
Imports BrinoDex.BASE


Namespace EXT
    <Serializable()> _
    Public Class TORDPREASCollExt
        Inherits BrinoDex.BASE.TORDPREASCollBase

    End Class
End Namespace
