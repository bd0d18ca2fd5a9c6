' Empty subclass of Collection(Of TAPINVExportCrashABSType), a plain list of rows.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportCrashABSCollType
   Inherits Collection(Of TAPINVExportCrashABSType)

End Class
End Namespace
