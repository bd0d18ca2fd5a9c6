' Collection types that take everything from their TRELPDTRA bases and add no members.
Namespace EXT
Public Class TRELPdtraCollExt : Inherits BASE.TRELPDTRACollBase
End Class

Public Class TRELPdtraCollObsExt : Inherits BASE.TRELPDTRACollObsBase
End Class
End Namespace
