' Pairs right id 30102 with its GUID key, matching the open sales orderbook entry in
' TORDSecurityDescriptionType.
Namespace TYPES.TCDORDSecurity.PBL

    Public Class PBLOpenSalesOrderBook

#Region "enums"

        Public Enum RightId As Long

            HasOpenSalesOrderbookRight = 30102
        End Enum

#End Region

#Region "constants"

        Public Const OpenSalesOrderbookRight = "{3B898A0F-F1EE-4477-A243-77396A78C74C}"
#End Region

    End Class

End Namespace
