' A serializable observable list of pricing group entries that carry their alternatives.
Namespace TYPES
    <Serializable>
    Public Class TINVPricingGroupInfoWithAltersCollObsType
        Inherits ObjectModel.ObservableCollection(Of TINVPricingGroupInfoWithAltersType)

    End Class
End Namespace
