' A serializable observable list of pricelist endpoints that raises CollectionChanged.
Namespace TYPES
    <Serializable>
    Public Class TINVPricelistEndpointCollObsType
        Inherits ObjectModel.ObservableCollection(Of TINVPricelistEndpointType)

    End Class
End Namespace
