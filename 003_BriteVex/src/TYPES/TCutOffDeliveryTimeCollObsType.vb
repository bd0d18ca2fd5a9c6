' Observable list of TCutOffDeliveryTimeType that raises change events for bound views.
Namespace TYPES
Public Class TCutOffDeliveryTimeCollObsType
    Inherits ObjectModel.ObservableCollection(Of TCutOffDeliveryTimeType)
End Class
End Namespace
