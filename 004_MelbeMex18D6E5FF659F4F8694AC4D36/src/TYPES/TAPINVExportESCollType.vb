' Empty subclass of Collection(Of TAPINVExportESType), a plain list of rows.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> Public Class TAPINVExportESCollType
   Inherits Collection(Of TAPINVExportESType)

End Class
End Namespace
