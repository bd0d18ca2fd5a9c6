' Empty subclass of ObservableCollection(Of TAPINVExportESType) that adds no members.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> Public Class TAPINVExportESCollObsType
   Inherits ObservableCollection(Of TAPINVExportESType)

End Class
End Namespace
