' Non-notifying collection of email entries with a parameterless constructor.
Namespace TYPES
Public Class TBASEmailCollType
    Inherits ObjectModel.Collection(Of TBASEmailType)


    Public Sub New()


    End Sub

End Class
End Namespace
