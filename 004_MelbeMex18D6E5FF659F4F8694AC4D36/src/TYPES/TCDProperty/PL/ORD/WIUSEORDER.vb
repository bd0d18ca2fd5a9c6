' Maps the header fields of a WIUSEORDER order to GUID-string keys. The blank lines split them
' into groups: the order dates, the vehicle details, and the search and security data.
Option Strict On
Namespace TYPES.TCDProperty.PL.ORD

    Public Class WIUSEORDER
        Public Const OrderDate As String = "{9543281D-9579-4948-A355-3937128208EE}"
        Public Const PreferredSupplyDate As String = "{8673FFB8-9D6B-478B-8B9C-1CE4139523A3}"

        Public Const Make As String = "{FCC5E71A-BF0D-40BF-8CF1-53C27414358E}"
        Public Const LicensePlate As String = "{19990BC9-E821-4F11-AFE4-8639A5AFFAC7}"
        Public Const Model As String = "{D84E7E5D-FD9C-4737-8497-81B11CD866AC}"
        Public Const VIN As String = "{2ABC25A8-9CAC-4C14-9F3E-C09EB9663515}"

        ''' <summary>
        ''' These five keys cover the search method and platform, the reference, and a security code
        ''' with its end timestamp. Each is only an identifier; the value it names is stored
        ''' elsewhere.
        ''' </summary>
        Public Const SearchMethod As String = "{1B561C0D-8B00-403E-A4AE-7E1C4A2BABC8}"
        Public Const WACSReference As String = "{479B095E-A24A-4588-952A-B618FBAF8BFA}"
        Public Const SecurityCode As String = "{A2E13856-770E-4DD3-BA73-8C8E641C086B}"
        Public Const SecurityEndTimestamp As String = "{B70A6A24-4025-4194-80C8-0B8DEFA089B9}"
        Public Const SearchPlatform As String = "{EAF1E726-C9BF-4347-9794-D82D5911D678}"

    End Class

End Namespace
