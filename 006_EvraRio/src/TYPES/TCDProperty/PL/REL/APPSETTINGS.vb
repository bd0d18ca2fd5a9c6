' Holds one GUID-formatted string constant, ConfirmationEmail, for callers to reference by name.
Namespace TYPES.TCDProperty.PL.REL
    Public Class APPSETTINGS
        Public Const ConfirmationEmail As String = "{8D169CEA-8BE2-4768-86D5-F8B46E0179C6}"
    End Class
End Namespace
