' Observable list of TARTTransType that raises change events for bound views.
Namespace TYPES
Public Class TARTTransCollObsType
    Inherits ObjectModel.ObservableCollection(Of TARTTransType)
End Class
End Namespace
