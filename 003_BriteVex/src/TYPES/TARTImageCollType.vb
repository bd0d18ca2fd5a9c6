' Serializable plain list of TARTImageType that raises no change events.
Namespace TYPES
<Serializable>
Public Class TARTImageCollType
    Inherits ObjectModel.Collection(Of TARTImageType)

End Class
End Namespace
