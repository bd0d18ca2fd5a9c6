' Typed order-line collections: a plain one, and an observable one that notifies bound views of
' adds and removes.
Imports LyBAS01T
Imports LyTRF03C_WMSExternal
Imports System.Collections.ObjectModel
Imports LyINV00T

Public Class TOrderLineCollType : Inherits Collection(Of TOrderLineType)
End Class

Public Class TOrderLineCollObsType : Inherits ObservableCollection(Of TOrderLineType)
End Class
