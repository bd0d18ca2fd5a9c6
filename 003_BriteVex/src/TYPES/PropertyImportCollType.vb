' Plain Collection of PropertyImportType rows, which raises no change events.
#Region " Imports "

Imports System.Collections.ObjectModel
#End Region

Namespace TYPES

    Public Class PropertyImportCollType
        Inherits Collection(Of PropertyImportType)

    End Class

End Namespace
