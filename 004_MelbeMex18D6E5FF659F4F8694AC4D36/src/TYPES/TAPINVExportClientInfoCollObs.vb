' Empty subclass of ObservableCollection(Of TAPINVExportClientInfoType) that adds no members.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> Public Class TAPINVExportClientInfoCollObs
   Inherits ObservableCollection(Of TAPINVExportClientInfoType)

End Class
End Namespace
