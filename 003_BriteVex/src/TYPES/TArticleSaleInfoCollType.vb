' Plain Collection of TArticleSaleInfoType entries, which raises no change events.
#Region " Imports "

Imports System.Collections.ObjectModel
#End Region

Namespace TYPES

    Public Class TArticleSaleInfoCollType
        Inherits Collection(Of TArticleSaleInfoType)

    End Class
End Namespace
