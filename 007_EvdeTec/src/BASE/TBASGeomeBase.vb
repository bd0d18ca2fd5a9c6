Imports System.Collections.ObjectModel
Imports EvdeTec.EXT

Namespace BASE

   ''' <summary>
   ''' Skeleton geometry row, as TBASObjecBase names it (fldGeometryId, fldGeometryCd): fields and Clear only.
   ''' </summary>
   Public Class TBASGeomeBase
      Inherits WellaVan.GLBTypeBase

      Private pvGeometryId As Int64
      Private pvGeometryCd As String

      Public Property fldGeometryId() As Int64
         Get
            Return Me.pvGeometryId
         End Get
         Set(value As Int64)
            Me.pvGeometryId = value
            Me.NotifyPropertyChanged("fldGeometryId")
         End Set
      End Property

      Public Property fldGeometryCd() As String
         Get
            Return Me.pvGeometryCd
         End Get
         Set(value As String)
            Me.pvGeometryCd = value
            Me.NotifyPropertyChanged("fldGeometryCd")
         End Set
      End Property

      Public Overrides Sub Clear()
         Me.fldGeometryId = 0
         Me.fldGeometryCd = String.Empty
      End Sub
   End Class

   Public Class TBASGeomeCollBase
      Inherits Collection(Of TBASGeomeExt)
   End Class

End Namespace
