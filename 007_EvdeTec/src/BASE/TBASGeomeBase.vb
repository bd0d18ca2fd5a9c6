Imports System.Collections.ObjectModel
Imports EvdeTec.EXT

Namespace BASE

   ''' <summary>
   ''' Skeleton geometry row, the base TBASGeomeExt inherits. It holds no fields: nothing reads any.
   ''' </summary>
   Public Class TBASGeomeBase
      Inherits WellaVan.GLBTypeBase

      Public Overrides Sub Clear()
      End Sub
   End Class

   Public Class TBASGeomeCollBase
      Inherits Collection(Of TBASGeomeExt)
   End Class

End Namespace
