' Serializable collection types that take all behavior from their TRELVATCO bases.
Namespace EXT
<System.Serializable()> Public Class TRELVATCOCollExt : Inherits BASE.TRELVATCOCollBase
End Class
<System.Serializable()> Public Class TRELVATCOCollObsExt : Inherits BASE.TRELVATCOCollObsBase
End Class
End Namespace
