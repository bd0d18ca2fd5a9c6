' Observable list of ReplacementImportType rows. The parameterless constructor starts empty, and
' the second copies a given sequence's items in order.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports System.Collections
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
#End Region

Namespace TYPES

    Public Class ReplacementImportCollObsType
        Inherits ObservableCollection(Of ReplacementImportType)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The base constructor copies the items once, so later changes to the source sequence are
        ''' not reflected here; passing Nothing throws ArgumentNullException.
        ''' </summary>
        Public Sub New(ByVal collection As IEnumerable(Of ReplacementImportType))
            MyBase.New(collection)
        End Sub
    End Class

End Namespace
