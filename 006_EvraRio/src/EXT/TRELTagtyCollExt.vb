' Collection type that inherits all behavior from TRELTagtyCollBase and adds no members.
Namespace EXT
Public Class TRELTagtyCollExt : Inherits BASE.TRELTagtyCollBase
End Class
End Namespace
