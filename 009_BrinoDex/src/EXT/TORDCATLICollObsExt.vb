' Serializable subclass that adds no members and takes all of its behaviour from its base.
Namespace EXT
    <Serializable()> Public Class TORDCATLICollObsExt
        Inherits BrinoDex.BASE.TORDCATLICollObsBase


    End Class
End Namespace
