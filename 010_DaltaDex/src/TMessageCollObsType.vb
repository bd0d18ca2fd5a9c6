' Observable, serializable list of TMessageType; the second constructor copies items from an
' existing sequence.
Imports System.Collections.ObjectModel

<Serializable>
Public Class TMessageCollObsType
  Inherits ObservableCollection(Of TMessageType)

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(collection As IEnumerable(Of TMessageType))
    MyBase.New(collection)
  End Sub
End Class
