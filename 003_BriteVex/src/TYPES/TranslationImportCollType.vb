' Plain list of TranslationImportType that raises no change events.
Namespace TYPES
Public Class TranslationImportCollType
    Inherits ObjectModel.Collection(Of TranslationImportType)


End Class
End Namespace
