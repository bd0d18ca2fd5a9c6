' Four GUID-formatted string constants pairing a scheme id with a value, once for identification
' and once for an endpoint.
Namespace TYPES.TCDProperty.PL.REL
    Public Class UBL
        Public Const IdentificationSchemeId As String = "{3A5FCBD2-A667-4E5E-93AB-642CA746C658}"
        Public Const IdentificationValue As String = "{86617FFF-FA16-411D-9D0E-9CC62C8DCBA0}"
        Public Const EndpointSchemeId As String = "{A10D9B30-ED6A-4AE6-B850-B6104F989C96}"
        Public Const EndpointValue As String = "{46A37E10-5F79-4442-91D7-09A27BC6E3B6}"
    End Class
End Namespace
