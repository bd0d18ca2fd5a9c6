' Observable list of SalesImportType rows that raises change events when items change.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports System.Collections.ObjectModel
#End Region

Namespace TYPES
    Public Class SalesImportCollObsType
        Inherits ObservableCollection(Of SalesImportType)

    End Class

End Namespace
