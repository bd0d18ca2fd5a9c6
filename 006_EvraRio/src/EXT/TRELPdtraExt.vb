' Record class that inherits TRELPDTRABase unchanged and adds no members.
Namespace EXT
Public Class TRELPdtraExt : Inherits BASE.TRELPDTRABase
End Class
End Namespace
