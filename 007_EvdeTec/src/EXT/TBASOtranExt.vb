' Extends the TBASOtran row with a linked TBASObjecExt, exposed through a property that notifies
' on set and is replaced by Clear.
Imports EvdeTec.STRUCT

Namespace EXT

#Region "Expanded Table Type"
#End Region

#Region "Normal Table Type"

   Public Class TBASOtranCollExt
      Inherits BASE.TBASOtranCollBase

   End Class
#End Region

#Region "Skeleton Classes"
   Public Class TBASOtranExt
      Inherits BASE.TBASOtranBase

      Private pvTBASObject As TBASObjecExt
      Public Property TBASObject As TBASObjecExt
         Get
            Return pvTBASObject
         End Get
         Set(value As TBASObjecExt)
            pvTBASObject = value
            Me.NotifyPropertyChanged("TBASObject")
         End Set
      End Property

      ''' <summary>
      ''' Runs the base reset first, then replaces any previous TBASObjecExt with a newly
      ''' constructed one.
      ''' </summary>
      Public Overrides Sub Clear()
         MyBase.Clear()
         Me.TBASObject = New TBASObjecExt

      End Sub

   End Class

#End Region
End Namespace
