' Gives five fixed GUID strings names: auxiliaries, display type, display size, confirm sensor
' type and confirm LED type. Each key is then written by name rather than as a literal.
Namespace TYPES.TCDProperty.PL.ART
    Public Class PTL_CONFIG

        Public Const Auxiliaries As String = "{3F843565-E121-4E97-B863-80B923EDC967}"
        Public Const DisplayType As String = "{CA1B7496-D9D6-4BD2-ACDB-D5F5EA7C44BC}"
        Public Const DisplaySize As String = "{07316D81-2449-4349-AB96-AF98411EFD93}"
        Public Const ConfirmSensorType As String = "{027B9094-437E-4358-BBE7-27F7CF99615B}"
        Public Const ConfirmLedType As String = "{C1B5A844-9BA9-43E6-8CD5-059451AE44C1}"

    End Class
End Namespace
