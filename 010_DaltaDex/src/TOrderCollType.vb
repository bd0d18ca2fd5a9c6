' Plain, non-notifying list of TOrderType items, built on Collection(Of T).
Imports System.Collections.ObjectModel

Public Class TOrderCollType
  Inherits Collection(Of TOrderType)

End Class
