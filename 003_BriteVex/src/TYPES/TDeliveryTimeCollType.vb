Namespace TYPES
''' <summary>
''' Plain collection of delivery time codes; it raises no change events.
''' </summary>
Public Class TDeliveryTimeCollType
    Inherits ObjectModel.Collection(Of TDeliveryTimeType)

End Class
End Namespace
