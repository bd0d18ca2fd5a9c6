' Observable list of TOrderType; the second constructor copies items from an existing sequence.
Imports System.Collections.ObjectModel

Public Class TOrderCollObsType
  Inherits ObservableCollection(Of TOrderType)

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(collection As IEnumerable(Of TOrderType))
    MyBase.New(collection)
  End Sub
End Class
