' Collection types that take everything from their TRELPARAM bases and are not marked
' serializable.
Namespace EXT
Public Class TRELParamCollExt : Inherits BASE.TRELPARAMCollBase
End Class
Public Class TRELParamCollObsExt : Inherits BASE.TRELPARAMCollObsBase
End Class
End Namespace
