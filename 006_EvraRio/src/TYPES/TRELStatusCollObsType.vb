' Observable list of status entries that raises notifications when items are added or removed.
Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TRELStatusCollObsType
    Inherits ObservableCollection(Of TRELStatusType)

    Public Sub New()

    End Sub
End Class
End Namespace
