' Serializable plain Collection of trailer resources, with no change notifications.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable>
Public Class TRELResouTrailerCollType
    Inherits Collection(Of TRELResouTrailerType)

    Public Sub New()

    End Sub

End Class
End Namespace
