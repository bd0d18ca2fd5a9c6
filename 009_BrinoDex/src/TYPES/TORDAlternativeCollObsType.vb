' An observable list of TORDAlternativeType items, raising CollectionChanged when items are added,
' removed or replaced.
Imports System.Collections.ObjectModel

Namespace TYPES

    Public Class TORDAlternativeCollObsType
        Inherits ObservableCollection(Of TORDAlternativeType)

    End Class


End Namespace
