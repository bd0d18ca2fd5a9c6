' Empty EXT subclasses of the TBASParam row and list bases.
Imports EvdeTec.STRUCT

Namespace EXT

   Public Class TBASParamCollExt
      Inherits BASE.TBASParamCollBase

   End Class
   Public Class TBASParamExt
      Inherits BASE.TBASParamBase

   End Class
End Namespace
