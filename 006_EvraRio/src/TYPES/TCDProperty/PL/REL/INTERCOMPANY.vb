' GUID-formatted string constants for an intercompany category, a unique id, and an order
' location's type, path, user and password.
Namespace TYPES.TCDProperty.PL.REL
    Public Class INTERCOMPANY
        Public Const ICCategory As String = "{178219B9-3234-46DF-88A2-9190F2DBE7A9}"
        Public Const MyUniqueId As String = "{6AD4F37E-7EAB-4C02-8B9C-4E8CB545FCA3}"


        ''' <summary>
        ''' The four ICOrderLocation constants share a prefix, but each is a distinct GUID.
        ''' </summary>
        Public Const ICOrderLocationType As String = "{E0D3F7BE-9114-4136-A418-1FA4D7334E45}"
        Public Const ICOrderLocationPath As String = "{72FD825B-632A-4857-9DE1-443BDFF2490E}"
        Public Const ICOrderLocationUser As String = "{A1E72158-C5FF-445E-B85B-2CAA364BF75C}"
        Public Const ICOrderLocationPassword As String = "{3D527600-5641-4381-9DD2-006162FAA27A}"

    End Class
End Namespace
