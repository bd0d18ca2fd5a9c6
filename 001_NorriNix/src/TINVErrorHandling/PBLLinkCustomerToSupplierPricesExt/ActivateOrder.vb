' Holds the string key under which the missing-detail-lines error is registered.
Imports WellaVan.TYPES

Namespace TINVErrorHandling.PBLLinkCustomerToSupplierPricesExt

    Public Class ActivateOrder

        Public Const NoOrderDetailLines As String = "{F5B21461-E6D8-4C37-A460-A8F6D86783DE}"

    End Class

End Namespace
