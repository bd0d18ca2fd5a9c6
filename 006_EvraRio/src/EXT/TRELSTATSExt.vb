' Serializable record class that inherits TRELSTATSBase and adds no members.
Namespace EXT
<System.Serializable()> Public Class TRELSTATSExt : Inherits BASE.TRELSTATSBase
End Class
End Namespace
