Imports System.Collections.ObjectModel

Namespace TYPES
''' <summary>
''' Binary serialization succeeds only if every contained TRELResouTruckType item is also
''' serializable.
''' </summary>
<Serializable>
Public Class TRELResouTruckCollType
    Inherits Collection(Of TRELResouTruckType)

    Public Sub New()

    End Sub

End Class
End Namespace
