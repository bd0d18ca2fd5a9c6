' Plain, non-notifying list of TDocumentType items, built on Collection(Of T).
Imports System.Collections.ObjectModel

Public Class TDocumentCollType
  Inherits Collection(Of TDocumentType)

End Class
