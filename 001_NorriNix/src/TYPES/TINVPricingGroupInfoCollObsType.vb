' A serializable observable list of pricing group info items that raises CollectionChanged.
Namespace TYPES
    <Serializable>
    Public Class TINVPricingGroupInfoCollObsType
        Inherits Collections.ObjectModel.ObservableCollection(Of TINVPricingGroupInfoType)

    End Class
End Namespace
