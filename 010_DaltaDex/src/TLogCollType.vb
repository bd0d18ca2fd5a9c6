' Plain, non-notifying list of TLogType items, built on Collection(Of T).
Imports System.Collections.ObjectModel

Public Class TLogCollType
  Inherits Collection(Of TLogType)

End Class
