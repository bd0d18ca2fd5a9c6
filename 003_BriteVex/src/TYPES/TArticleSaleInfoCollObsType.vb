' Observable list of TArticleSaleInfoType entries that raises change events on add, remove or
' replace.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports System.Collections.ObjectModel
#End Region


Namespace TYPES

    Public Class TArticleSaleInfoCollObsType
        Inherits ObservableCollection(Of TArticleSaleInfoType)


    End Class
End Namespace
