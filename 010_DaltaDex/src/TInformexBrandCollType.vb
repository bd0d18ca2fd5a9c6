' Plain, non-notifying list of TInformexBrandType items, built on Collection(Of T).
Imports System.Collections.ObjectModel

Public Class TInformexBrandCollType
  Inherits Collection(Of TInformexBrandType)

End Class
