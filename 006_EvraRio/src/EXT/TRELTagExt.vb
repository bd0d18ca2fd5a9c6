' Record class that inherits TRELTagBase unchanged and adds no members.
Namespace EXT
Public Class TRELTagExt : Inherits BASE.TRELTagBase
End Class
End Namespace
