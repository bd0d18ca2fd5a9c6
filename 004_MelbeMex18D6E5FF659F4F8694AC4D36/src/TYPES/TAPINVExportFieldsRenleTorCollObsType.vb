' Empty subclass of ObservableCollection(Of TAPINVExportFieldsRenleTorType) that adds no members.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportFieldsRenleTorCollObsType
   Inherits ObservableCollection(Of TAPINVExportFieldsRenleTorType)

End Class
End Namespace
