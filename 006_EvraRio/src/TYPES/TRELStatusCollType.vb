' Serializable plain Collection of status entries, with no change notifications.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable>
Public Class TRELStatusCollType
    Inherits Collection(Of TRELStatusType)

    Public Sub New()

    End Sub

End Class
End Namespace
