' Plain, non-notifying list of TAddressType items, built on Collection(Of T).
Imports System.Collections.ObjectModel

Public Class TAddressCollType
  Inherits Collection(Of TAddressType)

End Class
