' Empty subclass of ObservableCollection(Of TAPINVExportCrashABSType) that adds no members.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportCrashABSCollObsType
   Inherits ObservableCollection(Of TAPINVExportCrashABSType)

End Class
End Namespace
