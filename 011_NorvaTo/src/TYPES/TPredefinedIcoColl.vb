' Observable list of predefined images, so bound views track additions and removals.
Imports NorvaTo.Types
Imports WellaVan

Namespace TYPES
    Public Class TPredefinedIcoColl
        Inherits System.Collections.ObjectModel.ObservableCollection(Of TPredefinedIco)
    End Class

End Namespace
