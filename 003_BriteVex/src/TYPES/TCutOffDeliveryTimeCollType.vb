' Plain list of TCutOffDeliveryTimeType that raises no change events.
Namespace TYPES
Public Class TCutOffDeliveryTimeCollType
    Inherits ObjectModel.Collection(Of TCutOffDeliveryTimeType)

End Class
End Namespace
