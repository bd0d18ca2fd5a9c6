' Consecutive Short codes 0 to 3; an unset field defaults to PurchaseOrderOpen.
Namespace ENUMS
    Public Enum TORDPURHDStatusEnum As Short
        PurchaseOrderOpen = 0
        PurchaseOrderOrdered = 1
        PurchaseOrderSentToSupplier = 2
        PurchaseOrderHandledBySupplier = 3
    End Enum
End Namespace
