' Collection types that take all behavior from their TRELEMPLO bases; only the observable one is
' serializable.
Namespace EXT
Public Class TRELEmploCollExt : Inherits BASE.TRELEMPLOCollBase
End Class

<System.Serializable()>
Public Class TRELEmploCollObsExt : Inherits BASE.TRELEMPLOCollObsBase
End Class
End Namespace
