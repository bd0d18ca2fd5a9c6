' Observable list of endpoint entries that raises notifications when items are added or removed.
Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TRELEndpointCollObsType
    Inherits ObservableCollection(Of TRELEndpointType)

    Public Sub New()

    End Sub
End Class
End Namespace
