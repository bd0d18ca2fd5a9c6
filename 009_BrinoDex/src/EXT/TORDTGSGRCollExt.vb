' Serializable subclass that adds no members and takes all of its behaviour from its base.
Imports BrinoDex.BASE

Namespace EXT
    <Serializable()> _
    Public Class TORDTGSGRCollExt : Inherits BrinoDex.BASE.TORDTGSGRCollBase

    End Class
End Namespace
