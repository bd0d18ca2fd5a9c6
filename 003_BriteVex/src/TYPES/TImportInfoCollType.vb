' Plain list of TImportInfoType that raises no change events.
Namespace TYPES
Public Class TImportInfoCollType
    Inherits ObjectModel.Collection(Of TImportInfoType)


End Class
End Namespace
