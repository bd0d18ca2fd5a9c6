' Short status codes 0, 1, 2, 5 and 200 that rise in the listed order; a field left at zero reads
' as PurchaseOrderOpen.
Namespace ENUMS
    Public Enum TORDPURCHStatusEnum As Short
        <ma_Description("New_order")> PurchaseOrderOpen = 0
        <ma_Description("Activated")> PurchaseOrderActivated = 1
        <ma_Description("Sent_to_Supplier")> PurchaseOrderSentToSupplier = 2
        <ma_Description("Delivered")> PurchaseOrderDelivered = 5
        <ma_Description("_Sent_to_Supplier_old_order")> PurchaseOrderDelivered200 = 200
    End Enum
End Namespace
