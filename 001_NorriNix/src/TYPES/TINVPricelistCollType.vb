' A serializable plain list of pricelists, without collection change notifications.
Namespace TYPES
    <Serializable>
    Public Class TINVPricelistCollType
        Inherits ObjectModel.Collection(Of TINVPricelistType)

    End Class
End Namespace
