' Pairs right id 30101 with its GUID key; TORDSecurityDescriptionType registers the same pair for
' the customer-supplier link.
Namespace TYPES.TCDORDSecurity.PBL

    Public Class PBLLinkSupplierToCustomerExt

#Region "enums"

        Public Enum RightId As Long
            HasOpenCustomerSupplierLinkRight = 30101
        End Enum

#End Region

#Region "constants"

        Public Const OpenCustomerSupplierLinkRight = "{75620019-72CB-4510-9B5C-1E870FA03E66}"
#End Region

    End Class

End Namespace
