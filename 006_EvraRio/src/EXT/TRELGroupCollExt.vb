' Serializable collection types that take all behavior from their TRELGROUP bases.
Namespace EXT
<System.Serializable()> Public Class TRELGroupCollExt : Inherits BASE.TRELGROUPCollBase
End Class

<System.Serializable()>
Public Class TRELGroupCollObsExt : Inherits BASE.TRELGROUPCollObsBase
End Class
End Namespace
