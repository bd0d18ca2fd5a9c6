' Event arguments carrying a brand and a TARTPUDECCollObsExt list. The constructor runs Clear, so
' Brand starts empty and the list starts non-null.
#Region " Imports "

Imports BriteVex.EXT
#End Region

Namespace TYPES

    Public Class TARTGetSuppliersForBrandEventArgsType
        Inherits EventArgs

        Public Property Brand As String
        Public Property TARTPUDECCollObs As TARTPUDECCollObsExt

        Public Sub New()
            Clear()
        End Sub

        Public Sub Clear()
            Me.Brand = String.Empty
            Me.TARTPUDECCollObs = New TARTPUDECCollObsExt
        End Sub
    End Class

End Namespace
