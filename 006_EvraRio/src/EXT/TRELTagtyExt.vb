' Record class that inherits TRELTagtyBase unchanged and adds no members.
Namespace EXT
Public Class TRELTagtyExt : Inherits BASE.TRELTagtyBase
End Class
End Namespace
