' Provides two status lists: a plain serializable collection and an observable one that notifies
' bound views.
Imports WellaVan
Imports CalsaZo

Namespace TYPES
    <Serializable()>
    Public Class TPRPStatusCollType
        Inherits Collections.ObjectModel.Collection(Of TPRPStatusType)

    End Class

    Public Class TPRPStatusCollObsType
        Inherits ObjectModel.ObservableCollection(Of TPRPStatusType)

    End Class

End Namespace
