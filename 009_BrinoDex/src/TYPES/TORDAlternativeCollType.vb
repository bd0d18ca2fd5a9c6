' A plain Collection of TORDAlternativeType items, without any change notifications.
Imports System.Collections.ObjectModel

Namespace TYPES

    Public Class TORDAlternativeCollType
        Inherits Collection(Of TORDAlternativeType)
    End Class

End Namespace
