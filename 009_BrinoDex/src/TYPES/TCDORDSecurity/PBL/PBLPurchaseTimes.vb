' Pairs right id 30103 with its GUID key, matching the purchase times entry in
' TORDSecurityDescriptionType.
Namespace TYPES.TCDORDSecurity.PBL

    Public Class PBLPurchaseTimes

#Region "enums"

        Public Enum RightId As Long


            CanEditPurchaseTimesRight = 30103

        End Enum

#End Region

#Region "constants"

        Public Const EditPurchaseTimesRight = "{67771F94-A38A-4599-913B-1602AFD646DE}"
#End Region

    End Class

End Namespace
