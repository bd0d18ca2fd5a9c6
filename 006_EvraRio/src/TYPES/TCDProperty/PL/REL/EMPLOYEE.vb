' GUID-formatted string constants for an employee's badge, user id, default truck, scanner rights,
' connected scanner and device, and signature path.
Namespace TYPES.TCDProperty.PL.REL
    Public Class EMPLOYEE
        Public Const Badge As String = "{D0439AB9-8B05-4A22-81E1-A5DD54BCBF49}"
        Public Const UserId As String = "{8D597B69-EAD1-4497-9D0C-0E45A20952D3}"
        ''' <summary>
        ''' This DefaultTruck differs from SUPPLIER.DefaultTruck; the two are separate keys despite
        ''' the shared name.
        ''' </summary>
        Public Const DefaultTruck As String = "{140D847D-C876-4C19-A2FE-75492A000675}"
        Public Const ScannerRightsFile As String = "{0AB14B54-8D14-49E0-A3B0-405B1E378B3C}"
        Public Const ConnectedScannerId As String = "{5C540022-D766-41B3-94F8-DE90FBD56E98}"
        Public Const ConnectedDeviceId As String = "{E615EE6F-8E39-4B44-B530-9BA4EB555A68}"
        Public Const SignatureFullPath As String = "{A3B1EBB9-F96B-4727-8385-AB6C313EB086}"
    End Class
End Namespace
