' Empty EXT subclasses for the TBASTREE row, list and observable list; they inherit every member
' from their BASE classes.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASTreeCollExt
      Inherits BASE.TBASTREECollBase

   End Class
   Public Class TBASTreeCollObsExt
      Inherits BASE.TBASTREECollObsBase

   End Class
#End Region

#Region "Skeleton Classes"
   Public Class TBASTreeExt
      Inherits BASE.TBASTREEBase

   End Class

#End Region
End Namespace
