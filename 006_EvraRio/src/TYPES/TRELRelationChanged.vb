' Event data for a relation change, plus plain and observable collections of TRELRelationInfoType.
Namespace TYPES
    Public Class TRELRelationChangedEventArgs
        Inherits EventArgs

        Public Sub New()
            ' Pre-creates the info object, so handlers find NewTRELRelationInfo non-null unless
            ' someone replaces it.
            NewTRELRelationInfo = New TRELRelationInfoType
        End Sub

        Public Property NewTRELRelationInfo As TRELRelationInfoType
    End Class

    Public Class TRELRelationInfoCollType
        Inherits ObjectModel.Collection(Of TRELRelationInfoType)

        Public Sub New()
            MyBase.New
        End Sub
    End Class

    Public Class TRELRelationInfoCollObsType
        Inherits ObjectModel.ObservableCollection(Of TRELRelationInfoType)

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal collection As IEnumerable(Of TRELRelationInfoType))
            ' Copies the sequence's items in order into the new collection; a null argument throws
            ' ArgumentNullException.
            MyBase.New(collection)
        End Sub
    End Class

End Namespace
