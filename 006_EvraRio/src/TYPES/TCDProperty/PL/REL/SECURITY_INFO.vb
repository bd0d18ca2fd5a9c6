' GUID-formatted string constants for the login account, password, salt, iteration count, token
' and token expiry, plus server host, host path and port number.
Namespace TYPES.TCDProperty.PL.REL
    Public Class SECURITY_INFO
        ''' <summary>
        ''' Each constant is only a key string; this class stores no account, password or token
        ''' value itself.
        ''' </summary>
        Public Const LoginAccount As String = "{FC7AC94F-8C00-4AD6-911D-2C75926B022D}"
        Public Const LoginPassword As String = "{3B809BF2-BDBD-432D-A71D-E34B00859296}"
        Public Const LoginPasswordSalt As String = "{BD29F9E3-2F2B-4C24-8B35-B34724791ACA}"
        Public Const LoginPasswordIterration As String = "{815604F8-1017-4669-BA5F-D067A867D8B7}"
        Public Const LoginToken As String = "{0A282429-217E-4D79-80B1-8B53D154B59B}"
        Public Const LoginTokenValidUntil As String = "{48308FF1-F790-4681-9F17-190BB0C63BC4}"

        Public Const ServerHost As String = "{BBDC6246-0D89-4F11-87FC-ABFD3575C42F}"
        Public Const HostPath As String = "{112CE981-6D44-48AA-B3DF-E59FB4A43D92}"
        Public Const PortNumber As String = "{09F986E4-305B-4882-A081-4529A3D2EDF0}"

    End Class
End Namespace
