' A serializable plain list of pricelist endpoints with no change notifications.
Namespace TYPES
    <Serializable>
    Public Class TINVPricelistEndpointCollType
        Inherits ObjectModel.Collection(Of TINVPricelistEndpointType)

    End Class
End Namespace
