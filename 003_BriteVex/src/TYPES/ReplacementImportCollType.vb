' Plain Collection of ReplacementImportType rows, which raises no change events when edited.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports System.Collections.ObjectModel
#End Region

Namespace TYPES
    Public Class ReplacementImportCollType
        Inherits Collection(Of ReplacementImportType)

    End Class
End Namespace
