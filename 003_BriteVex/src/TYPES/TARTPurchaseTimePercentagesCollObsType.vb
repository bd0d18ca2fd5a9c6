' Observable list of TARTPurchaseTimePercentagesType that raises change events for bound views.
Namespace TYPES
Public Class TARTPurchaseTimePercentagesCollObsType
    Inherits ObjectModel.ObservableCollection(Of TARTPurchaseTimePercentagesType)

End Class
End Namespace
