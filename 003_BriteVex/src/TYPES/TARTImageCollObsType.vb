' Serializable observable list of TARTImageType that raises change events when items are added,
' removed or moved.
Namespace TYPES
<Serializable>
Public Class TARTImageCollObsType
    Inherits ObjectModel.ObservableCollection(Of TARTImageType)

End Class
End Namespace
