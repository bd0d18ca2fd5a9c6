' Serializable extension types for the TARTPRSMP record and its two collections; they add no
' members to their bases.
Namespace EXT
<Serializable()> _
Public Class TARTPRSMPCollExt
    Inherits BriteVex.BASE.TARTPRSMPCollBase

End Class
<Serializable()> _
Public Class TARTPRSMPCollObsExt
    Inherits BriteVex.BASE.TARTPRSMPCollObsBase

End Class
<Serializable()> _
Public Class TARTPRSMPExt
    Inherits BriteVex.BASE.TARTPRSMPBase

End Class
End Namespace
