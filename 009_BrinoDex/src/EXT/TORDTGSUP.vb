' Declares serializable collection and observable-collection types for TORDTGSUP, adding nothing
' to their bases.
Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

    <Serializable()> _
    Public Class TORDTGSUPCollExt
        Inherits TORDTGSUPCollBase
    End Class

    <Serializable()> _
    Public Class TORDTGSUPCollObsExt
        Inherits TORDTGSUPCollObsBase
    End Class
End Namespace
