' Serializable record class that inherits TRELRELAT00Base and adds no members.
Namespace EXT
<System.Serializable()> Public Class TRELRelat00Ext : Inherits BASE.TRELRELAT00Base
End Class
End Namespace
