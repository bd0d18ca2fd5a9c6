' Observable list of TInformexBrandType that notifies listeners when its contents change.
Imports System.Collections.ObjectModel

Public Class TInformexBrandCollObsType
  Inherits ObservableCollection(Of TInformexBrandType)

End Class
