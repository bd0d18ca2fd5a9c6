' Extends the TBASObjec row with two linked child objects, a TBASGeomeExt and a TBASMaterExt, each
' behind a property that raises a change notification when set.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASObjecCollExt
      Inherits BASE.TBASObjecCollBase

   End Class
#End Region

#Region "Skeleton Classes"
   Public Class TBASObjecExt
      Inherits BASE.TBASObjecBase

      Private pvTBASGeometry As TBASGeomeExt
      ''' <summary>
      ''' Holds Nothing until it is assigned or Clear runs.
      ''' </summary>
      Public Property TBASGeometry As TBASGeomeExt
         Get
            Return pvTBASGeometry
         End Get
         Set(value As TBASGeomeExt)
            pvTBASGeometry = value
            Me.NotifyPropertyChanged("TBASGeometry")
         End Set
      End Property

      Private pvTBASMaterial As TBASMaterExt
      Public Property TBASMaterial As TBASMaterExt
         Get
            Return pvTBASMaterial
         End Get
         Set(value As TBASMaterExt)
            pvTBASMaterial = value
            Me.NotifyPropertyChanged("TBASMaterial")
         End Set
      End Property

      ''' <summary>
      ''' Runs the base reset first, then assigns new child objects. After Clear neither property is
      ''' Nothing, and no child object is shared with the ones held before.
      ''' </summary>
      Public Overrides Sub Clear()
         MyBase.Clear()
         Me.TBASGeometry = New TBASGeomeExt
         Me.TBASMaterial = New TBASMaterExt

      End Sub

   End Class

#End Region
End Namespace
