' Empty EXT subclasses for the TREEH00 row and its two list types; all behavior is inherited.
Namespace EXT

   Public Class TBASTreeh00CollExt
      Inherits BASE.TBASTREEH00CollBase

   End Class
   Public Class TBASTreeh00CollObsExt
      Inherits BASE.TBASTREEH00CollObsBase
   End Class

   Public Class TBASTreeh00Ext
      Inherits BASE.TBASTREEH00Base

   End Class

End Namespace
