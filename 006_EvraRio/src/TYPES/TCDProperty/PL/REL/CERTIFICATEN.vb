' One GUID-formatted string constant, CertificateId, for lookup by qualified name.
Namespace TYPES.TCDProperty.PL.REL
    Public Class CERTIFICATEN
        Public Const CertificateId As String = "{9C3D4D1E-AF0E-4712-A34A-CB7F79ACF7AD}"

    End Class
End Namespace
