' Serializable plain Collection of endpoint entries, with no change notifications.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable>
Public Class TRELEndpointCollType
    Inherits Collection(Of TRELEndpointType)

    Public Sub New()

    End Sub

End Class
End Namespace
