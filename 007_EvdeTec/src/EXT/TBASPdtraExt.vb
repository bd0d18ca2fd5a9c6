' Empty EXT subclasses of TBASPdtraBase and TBASPdtraCollBase; every member comes from those base
' classes.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASPdtraCollExt
      Inherits BASE.TBASPdtraCollBase

   End Class
#End Region

#Region "Skeleton Classes"
   Public Class TBASPdtraExt
      Inherits BASE.TBASPdtraBase

   End Class

#End Region
End Namespace
