Namespace TYPES.TCDProperty.PL.REL
    ''' <summary>
    ''' Password and APIKey are key names under which credentials are stored, not credentials.
    ''' ServerHost here differs from SECURITY_INFO.ServerHost.
    ''' </summary>
    Public Class PARCEL
        ''' <summary>
        ''' All twelve values are distinct GUID strings, so no two settings here share a key. A new
        ''' constant needs a fresh GUID.
        ''' </summary>
        Public Const LabelType As String = "{D6E8A4E8-F0AA-4183-83C6-35F82F87E7C2}"
        Public Const Account As String = "{8577E11B-F4CB-426F-9991-80F31AF7D50C}"
        Public Const Password As String = "{968C217E-32A8-4830-8544-F60273834A08}"
        Public Const UserId As String = "{DFC5670A-D732-4670-9069-8782EF4FB913}"
        ''' <summary>
        ''' ServerPort, ServerPath and ServerHost are three separate keys rather than one combined
        ''' value.
        ''' </summary>
        Public Const ServerPort As String = "{95A6BD6D-7C12-49FD-81DA-18307BEA191D}"
        Public Const ServerPath As String = "{0488B8DB-D475-481C-81D0-36980626C287}"
        Public Const ServerHost As String = "{6C6A9D20-826D-4407-8957-952E7D53A463}"
        Public Const APIKey As String = "{ABA303FB-4DA4-4A29-AA88-E3CAD57E5AB0}"
        Public Const ClientCode As String = "{DDCD4A31-E58B-471D-A3C4-C5077975EEAE}"
        Public Const AgencyCode As String = "{2A54E7AB-CAB9-49C6-8F3D-B6CB57F8DFE0}"
        Public Const TourCode As String = "{31588163-82EF-4DB6-8695-D487660A2653}"
        ''' <summary>
        ''' Because these are Const values, the strings are copied into calling assemblies when
        ''' those assemblies compile. A change takes effect only after every caller is rebuilt.
        ''' </summary>
        Public Const DocumentPath As String = "{5D58B7A5-7781-4814-B729-823E32F759C6}"
    End Class
End Namespace
