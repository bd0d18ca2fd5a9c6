' Integer action codes 1 to 3, each with display text. No member has the value 0, so a field left
' at its default matches none of them.
Imports System.ComponentModel

Namespace ENUMS
    Public Enum TORDPURLGActionEnum As Integer

        <Description("Purchaseorderline cancelled")>
        PurchaseOrderLineCancelled = 1
        <Description("Purchaseorder succesfully sent to supplier")>
        PurchaseOrderSuccesfullSentToSupplier = 2
        <Description("Failed to send purchaseorder to supplier")>
        PurchaseOrderSentToSupplierFailed = 3
    End Enum
End Namespace
