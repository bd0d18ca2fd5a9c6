' EXT classes for the CLAS0 row and its two list types declare no members; all behavior comes from
' their BASE classes.
Imports EvdeTec.STRUCT

Namespace EXT

   <Serializable()> _
   Public Class TBASClas0CollExt
      Inherits BASE.TBASCLAS0CollBase

   End Class
   Public Class TBASClas0CollObsExt
      Inherits BASE.TBASCLAS0CollObsBase

   End Class
   <Serializable()> _
   Public Class TBASClas0Ext
      Inherits BASE.TBASCLAS0Base

   End Class
End Namespace
