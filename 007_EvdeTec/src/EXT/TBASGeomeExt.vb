' Empty EXT subclasses of TBASGeomeBase and TBASGeomeCollBase; every member comes from those base
' classes.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASGeomeCollExt
      Inherits BASE.TBASGeomeCollBase

   End Class
#End Region

#Region "Skeleton Classes"
   Public Class TBASGeomeExt
      Inherits BASE.TBASGeomeBase

   End Class

#End Region
End Namespace
