' Collection types that take all behavior from their TRELENTER bases; only the observable one is
' serializable.
Namespace EXT
Public Class TRELEnterCollExt : Inherits BASE.TRELENTERCollBase
End Class

<System.Serializable()>
Public Class TRELEnterCollObsExt : Inherits BASE.TRELENTERCollObsBase
End Class
End Namespace
