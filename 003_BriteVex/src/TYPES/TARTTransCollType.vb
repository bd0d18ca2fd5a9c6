' Plain list of TARTTransType that raises no change events.
Namespace TYPES
Public Class TARTTransCollType
    Inherits ObjectModel.Collection(Of TARTTransType)

End Class
End Namespace
