' License plate and custom id keys for trailers, separate from the identically named ones in
' TRUCK.
Namespace TYPES.TCDProperty.PL.REL
    Public Class TRAILER
        Public Const LicensePlate As String = "{8E47AFE7-8811-4694-B19E-0B08CB66ED2A}"
        Public Const CustomId As String = "{8B0FA79A-B39C-456E-A5B1-5A5510E4C9EF}"
    End Class
End Namespace
