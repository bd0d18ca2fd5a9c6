' A plain and an observable collection of TPARParameterDescriptionType registries, with no members
' of their own.
Namespace TYPES.PROPERTY

    Public Class TMNMMenuParameterDescriptionCollType
        Inherits ObjectModel.Collection(Of PARAMETER.TPARParameterDescriptionType)

    End Class

    Public Class TMNMMenuParameterDescriptionCollObsType
        Inherits ObjectModel.ObservableCollection(Of PARAMETER.TPARParameterDescriptionType)

    End Class

End Namespace
