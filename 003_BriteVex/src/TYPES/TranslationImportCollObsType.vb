' Observable list of TranslationImportType that raises change events for bound views.
Namespace TYPES
Public Class TranslationImportCollObsType
    Inherits ObjectModel.ObservableCollection(Of TranslationImportType)


End Class
End Namespace
