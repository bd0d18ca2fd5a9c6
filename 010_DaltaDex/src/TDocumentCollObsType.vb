' Observable list of TDocumentType that notifies listeners when its contents change.
Imports System.Collections.ObjectModel

Public Class TDocumentCollObsType
  Inherits ObservableCollection(Of TDocumentType)

End Class
