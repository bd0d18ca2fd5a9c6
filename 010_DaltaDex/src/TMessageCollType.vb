' Plain, non-notifying list of TMessageType items, built on Collection(Of T).
Imports System.Collections.ObjectModel

Public Class TMessageCollType
  Inherits Collection(Of TMessageType)

End Class
