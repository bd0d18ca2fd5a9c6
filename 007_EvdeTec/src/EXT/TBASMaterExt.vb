' Empty EXT subclasses of TBASMaterBase and TBASMaterCollBase; every member comes from those base
' classes.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASMaterCollExt
      Inherits BASE.TBASMaterCollBase

   End Class
#End Region

#Region "Skeleton Classes"
   Public Class TBASMaterExt
      Inherits BASE.TBASMaterBase

   End Class

#End Region
End Namespace
