' Empty subclass of ObservableCollection(Of TAPINVExportFieldsSageUKType) that adds no members.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportFieldsSageUKCollObsType
   Inherits ObservableCollection(Of TAPINVExportFieldsSageUKType)

End Class
End Namespace
