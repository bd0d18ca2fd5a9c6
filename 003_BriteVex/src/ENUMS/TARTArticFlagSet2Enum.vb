' Short-based invoicing options: InvoiceAtOrderBeginDelivery is 1, InvoiceAtOrderEndDelivery is 2.
Namespace ENUMS
    Public Enum TARTArticFlagSet2Enum As Short
        InvoiceAtOrderBeginDelivery = 1
        InvoiceAtOrderEndDelivery = 2
    End Enum
End Namespace
