' Plain Collection of SalesImportType rows, which raises no change events.
#Region " Imports "

Imports System.Collections.ObjectModel
#End Region

Namespace TYPES
    Public Class SalesImportCollType
        Inherits Collection(Of SalesImportType)

    End Class

End Namespace
