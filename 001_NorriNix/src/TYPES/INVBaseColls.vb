' Declares two named collection types of ImportPriceGroupsError: a plain Collection, and an
' ObservableCollection that raises change events.
Imports System.Collections.ObjectModel


Namespace TYPES

    Public Class ImportPriceGroupsErrorCollType
        Inherits Collection(Of ImportPriceGroupsError)
    End Class

    Public Class ImportPriceGroupsErrorCollObsType
        Inherits ObservableCollection(Of ImportPriceGroupsError)
    End Class

End Namespace
