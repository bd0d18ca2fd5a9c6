' Observable list of TLogType that notifies listeners when its contents change.
Imports System.Collections.ObjectModel

Public Class TLogCollObsType
  Inherits ObservableCollection(Of TLogType)

End Class
