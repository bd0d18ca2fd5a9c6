' Event arguments type whose constructor calls an empty Clear.
Namespace TYPES
Public Class TPARValueChangedEventArgsType
    Inherits System.EventArgs

    Public Sub New()
        Clear()

    End Sub

    Public Sub Clear()

    End Sub


End Class
End Namespace
