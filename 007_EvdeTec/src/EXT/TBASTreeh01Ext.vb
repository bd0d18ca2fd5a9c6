' EXT types that the TBASTREEH01 base classes construct and cast to in cloning and Deserialize;
' these subclasses add no members.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASTreeh01CollExt
      Inherits BASE.TBASTREEH01CollBase

   End Class
   Public Class TBASTreeh01CollObsExt
      Inherits BASE.TBASTREEH01CollObsBase
   End Class

   Public Class TBASTreeh01Ext
      Inherits BASE.TBASTREEH01Base

   End Class

#End Region

#Region "Skeleton Classes"
#End Region

End Namespace
