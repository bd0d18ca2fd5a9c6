' Empty EXT subclasses of the CLAS1 row, list and observable list base classes, so every member
' they expose is inherited from BASE.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASClas1CollExt
      Inherits BASE.TBASCLAS1CollBase

   End Class
   Public Class TBASClas1CollObsExt
      Inherits BASE.TBASCLAS1CollObsBase

   End Class
#End Region

#Region "Skeleton Classes"
   Public Class TBASClas1Ext
      Inherits BASE.TBASCLAS1Base

   End Class

#End Region
End Namespace
