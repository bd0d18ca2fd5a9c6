' Serializable subclass that adds no members and takes all of its behaviour from its base.
Imports BrinoDex.BASE


Namespace EXT
    <Serializable()> _
    Public Class TORDTGSGRCollObsExt
        Inherits BrinoDex.BASE.TORDTGSGRCollObsBase

    End Class
End Namespace
