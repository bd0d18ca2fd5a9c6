' Collection type that inherits all behavior from TRELTagCollBase and adds no members.
Namespace EXT
Public Class TRELTagCollExt : Inherits BASE.TRELTagCollBase
End Class
End Namespace
