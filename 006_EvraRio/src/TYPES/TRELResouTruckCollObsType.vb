Imports System.Collections.ObjectModel

Namespace TYPES
''' <summary>
''' Raises change notifications whenever truck items are added, removed, moved, replaced or cleared.
''' </summary>
Public Class TRELResouTruckCollObsType
    Inherits ObservableCollection(Of TRELResouTruckType)

    Public Sub New()

    End Sub
End Class
End Namespace
