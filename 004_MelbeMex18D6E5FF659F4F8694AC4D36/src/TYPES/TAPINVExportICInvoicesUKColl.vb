' Empty subclass of Collection(Of TAPINVExportICInvoicesUKType), a plain list of lines.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportICInvoicesUKColl
   Inherits Collection(Of TAPINVExportICInvoicesUKType)

End Class
End Namespace
