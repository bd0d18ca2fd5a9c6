' License plate and custom id keys for trucks; TRAILER uses the same names with different values.
Namespace TYPES.TCDProperty.PL.REL
    Public Class TRUCK
        Public Const LicensePlate As String = "{C5C9CD5A-BAC7-4E3F-85E7-ECC8DCF7016B}"
        Public Const CustomId As String = "{F2FDF56D-E2B3-48F8-B573-4508E130A1F5}"
    End Class
End Namespace
