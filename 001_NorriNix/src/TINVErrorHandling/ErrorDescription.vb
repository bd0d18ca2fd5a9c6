' Builds, on construction, one error entry from resource text (description plus help) and
' registers it under the order-activation key for missing detail lines.
Option Strict On
Option Explicit On
Option Infer Off

Imports WellaVan.TYPES

Namespace TINVErrorHandling
    Public Class ErrorDescription
        Inherits GLBErrorDescriptionType

        Public Sub New()

            Dim oErrorInfo As GLBErrorInfoType

            oErrorInfo = New GLBErrorInfoType
            oErrorInfo.ErrorDescription = My.Resources.No_order_detail_lines
            oErrorInfo.Help = My.Resources.Add_order_lines_before_order_c
            ' The key is the GUID-format string constant from ActivateOrder, so lookups must use
            ' that same constant.
            AddErrorInfo(PBLLinkCustomerToSupplierPricesExt.ActivateOrder.NoOrderDetailLines, oErrorInfo)

        End Sub

    End Class

End Namespace
