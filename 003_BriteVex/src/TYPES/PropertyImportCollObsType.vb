' Observable list of PropertyImportType rows that raises change events on add, remove or replace.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports System.Collections.ObjectModel
#End Region


Namespace TYPES

    Public Class PropertyImportCollObsType
        Inherits ObservableCollection(Of PropertyImportType)


    End Class

End Namespace
