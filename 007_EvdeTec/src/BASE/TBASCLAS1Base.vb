Imports System.Collections.ObjectModel
Imports EvdeTec.EXT

Namespace BASE

   ''' <summary>
   ''' Classification record CLAS1, the base its Ext classes inherit. The fields of TBASCLAS1Struct are
   ''' not held: nothing reads them.
   ''' </summary>
   <Serializable()> _
   Public Class TBASCLAS1Base
      Inherits WellaVan.GLBTypeBase

      Public Overrides Sub Clear()
      End Sub
   End Class

   <Serializable()> _
   Public Class TBASCLAS1CollBase
      Inherits Collection(Of TBASClas1Ext)
   End Class

   <Serializable()> _
   Public Class TBASCLAS1CollObsBase
      Inherits ObservableCollection(Of TBASClas1Ext)
   End Class
End Namespace
