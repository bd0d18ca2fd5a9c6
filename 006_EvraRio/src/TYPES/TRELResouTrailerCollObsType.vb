' Observable list of trailer resources that raises notifications when items are added or removed.
Imports System.Collections.ObjectModel

Namespace TYPES
Public Class TRELResouTrailerCollObsType
    Inherits ObservableCollection(Of TRELResouTrailerType)

    Public Sub New()

    End Sub
End Class
End Namespace
