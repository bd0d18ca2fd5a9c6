' Empty subclass of Collection(Of TAPINVExportFieldsSageUKType), a plain list of rows.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportFieldsSageUKCollType
   Inherits Collection(Of TAPINVExportFieldsSageUKType)

End Class
End Namespace
