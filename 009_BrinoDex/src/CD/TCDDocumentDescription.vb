' Holds fixed document description texts as public string constants.
Namespace CD
Public Class TCDDocumentDescription
    Public Const cmr = "CMR"
    Public Const cmrDofirmy1 = "CMRDofirmy1"
    Public Const deliveryNote = "Delivery note"

    Public Sub New()

    End Sub

End Class
End Namespace
