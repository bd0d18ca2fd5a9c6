' Plain Collection subclass holding TAPINVExportFieldsRenleTorType items, not a type of its own.
Imports System.Collections.ObjectModel

Namespace TYPES
<Serializable()> _
Public Class TAPINVExportFieldsAplhaScaleCollType
   Inherits Collection(Of TAPINVExportFieldsRenleTorType)

End Class
End Namespace
