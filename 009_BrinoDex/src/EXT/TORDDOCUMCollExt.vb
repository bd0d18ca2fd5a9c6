' Serializable subclass that adds no members to BASE.TORDDOCUMCollBase.
Imports CalsaZo00T

Namespace EXT


<Serializable()> _
Public Class TORDDOCUMCollExt
    Inherits BASE.TORDDOCUMCollBase

End Class
End Namespace
