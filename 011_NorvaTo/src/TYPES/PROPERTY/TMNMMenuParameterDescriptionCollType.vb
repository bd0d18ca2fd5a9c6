' Two collections of property descriptions: a plain one, and an observable one that raises change
' notifications on edits.
Imports System.Collections.ObjectModel

Namespace TYPES.PROPERTY

    Public Class TMNMMenuParameterDescriptionCollType
        Inherits Collection(Of TPRPPropertyDescriptionType)

    End Class

    Public Class TMNMMenuParameterDescriptionCollObsType
        Inherits ObservableCollection(Of TPRPPropertyDescriptionType)

    End Class
End Namespace
