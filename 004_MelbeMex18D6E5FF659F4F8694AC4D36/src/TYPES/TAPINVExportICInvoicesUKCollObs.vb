' Empty subclass of ObservableCollection(Of TAPINVExportICInvoicesUKType) that adds no members.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportICInvoicesUKCollObs
   Inherits ObservableCollection(Of TAPINVExportICInvoicesUKType)

End Class
End Namespace
