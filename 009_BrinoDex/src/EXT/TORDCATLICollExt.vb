' Serializable subclass that adds no members and takes all of its behaviour from its base.
Namespace EXT
    <Serializable()> _
    Public Class TORDCATLICollExt
        Inherits BrinoDex.BASE.TORDCATLICollBase

    End Class
End Namespace
