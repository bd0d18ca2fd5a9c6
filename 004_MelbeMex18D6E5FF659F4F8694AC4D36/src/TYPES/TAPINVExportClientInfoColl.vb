' Empty subclass of Collection(Of TAPINVExportClientInfoType), a plain list of those items.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> Public Class TAPINVExportClientInfoColl
   Inherits Collection(Of TAPINVExportClientInfoType)

End Class
End Namespace
