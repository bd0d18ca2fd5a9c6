Namespace TYPES
''' <summary>
''' Observable form for binding; the plain form is TDeliveryTimeCollType.
''' </summary>
Public Class TDeliveryTimeCollObsType
    Inherits ObjectModel.ObservableCollection(Of TDeliveryTimeType)
End Class
End Namespace
