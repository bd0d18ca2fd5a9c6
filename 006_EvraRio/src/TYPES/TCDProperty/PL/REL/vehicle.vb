' GUID-formatted string constants for a vehicle's license plate, VIN, CO2 value and
' classification; this LicensePlate differs from the ones in TRUCK and TRAILER.
Namespace TYPES.TCDProperty.PL.REL
    Public Class VEHICLE
        Public Const LicensePlate As String = "{467AC8EE-1FD9-447B-8FA8-D35001CA9BD6}"
        Public Const VIN As String = "{01C6EA6A-E2E2-4C55-AF38-5451ABA00E41}"
        Public Const CO2 As String = "{677BD275-D50E-4CC6-B7DF-A416B23903A6}"
        Public Const Classification As String = "{4E65A8E1-2C88-4995-A0EC-F768D1855E0D}"

    End Class
End Namespace
