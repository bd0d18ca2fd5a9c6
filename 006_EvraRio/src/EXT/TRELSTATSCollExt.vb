' Serializable collection types that take all behavior from their TRELSTATS bases.
Namespace EXT
<System.Serializable()> Public Class TRELSTATSCollExt : Inherits BASE.TRELSTATSCollBase
End Class
<System.Serializable()> Public Class TRELSTATSCollObsExt : Inherits BASE.TRELSTATSCollObsBase
End Class
End Namespace
