' Holds a relation id and name with a string-keyed dictionary of TARTPUTIMExt values. Each setter
' raises a change notice under its own property name.
Imports WellaVan

Namespace TYPES
Public Class TARTPurchaseTimePercentagesType
    Inherits GLBTypeBase

    Private pvRelationId As Long
    Public Property RelationId() As Long
        Get
            Return pvRelationId
        End Get
        Set(ByVal value As Long)
            pvRelationId = value
            NotifyPropertyChanged("RelationId")
        End Set
    End Property

    Private pvRelationName As String
    Public Property RelationName() As String
        Get
            Return pvRelationName
        End Get
        Set(ByVal value As String)
            pvRelationName = value
            NotifyPropertyChanged("RelationName")
        End Set
    End Property

    Private pvTimeValues As Generic.Dictionary(Of String, BriteVex.EXT.TARTPUTIMExt)
    Public Property TimeValues() As Generic.Dictionary(Of String, BriteVex.EXT.TARTPUTIMExt)
        Get
            Return pvTimeValues
        End Get
        Set(value As Generic.Dictionary(Of String, BriteVex.EXT.TARTPUTIMExt))
            ' Only replacing the whole dictionary raises a notice. Adding or removing entries in
            ' the existing dictionary raises none.
            pvTimeValues = value
            NotifyPropertyChanged("TimeValues")
        End Set
    End Property


    Public Overrides Sub Clear()
        RelationId = 0
        RelationName = String.Empty
        ' Clear assigns a new empty dictionary rather than Nothing, so TimeValues can still be
        ' read and filled after a reset. RelationId goes to 0.
        TimeValues = New Generic.Dictionary(Of String, BriteVex.EXT.TARTPUTIMExt)
    End Sub
End Class
End Namespace
