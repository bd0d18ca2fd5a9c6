' Serializable record class that inherits TRELVATCOBase and adds no members.
Namespace EXT
<System.Serializable()> Public Class TRELVATCOExt : Inherits BASE.TRELVATCOBase
End Class
End Namespace
