' Four GUID-formatted string constants for who created and last changed a record, and when.
Namespace TYPES.TCDProperty.PL.REL
    Public Class LOG_INFO
        Public Const CreationDateTime As String = "{4AB60DF4-4E66-4329-9C8B-9877A1E08552}"
        Public Const CreationUser As String = "{FB3622FA-0E8D-4B1C-BD2A-3ACA098AF59C}"
        Public Const LastChangedDateTime As String = "{17C7EE9C-A567-47D4-88FA-2D1AE0A03C0D}"
        Public Const LastChangedUser As String = "{7DC49CD9-6725-4C33-BAEE-E60477D29A0C}"

    End Class
End Namespace
