' A serializable observable list of pricelists that raises CollectionChanged on changes.
Namespace TYPES
    <Serializable>
    Public Class TINVPricelistCollObsType
        Inherits ObjectModel.ObservableCollection(Of TINVPricelistType)

    End Class
End Namespace
