' Serializable collection types that inherit all behavior from their TRELRELAT00 bases without
' changes.
Namespace EXT
<System.Serializable()> Public Class TRELRelat00CollExt : Inherits BASE.TRELRELAT00CollBase
End Class
<System.Serializable()>
Public Class TRELRelat00CollObsExt : Inherits BASE.TRELRELAT00CollObsBase
End Class
End Namespace
