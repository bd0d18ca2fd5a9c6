' A serializable plain list of pricing group info items, with no change events.
Namespace TYPES
    <Serializable>
    Public Class TINVPricingGroupInfoCollType
        Inherits ObjectModel.Collection(Of TINVPricingGroupInfoType)

    End Class
End Namespace
