' Record class that inherits TRELPARAMBase unchanged and adds no members.
Namespace EXT
Public Class TRELParamExt : Inherits BASE.TRELPARAMBase
End Class
End Namespace
