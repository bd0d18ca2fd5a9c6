' Keys that start at PRPGR.ORDERDETAIL's 50100 and skip numbers, so members sit in clusters: 50110
' to 50111, 50120, 50200 to 50201 and 50210 to 50212.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD.PRPPR
    <Description("Order detail information")> Public Enum ORDERDETAIL As Long

        <Description("Preferred delivery date")> PreferredDeliveryDate = 50100
        <Description("PO Customer")> POCustomer = 50110
        <Description("PO Line Customer")> POLineCustomer = 50111
        <Description("Is Call Orderline")> IsCallOrderLine = 50120
        ''' <summary>
        ''' 50200 and 50201 are also the values of ORDERPLANNINGDETAIL's MaxOnPurchaseOrder and
        ''' CycleDays, so a stored number alone does not show which enum it came from.
        ''' </summary>
        <Description("Max on purchase order")> MaxOnPurchaseOrder = 50200
        <Description("Purchase Cycle Time")> PurchaseCycleDays = 50201
        <Description("Actual ETA")> ActualETA = 50210
        <Description("Previous ETA")> PreviousETA = 50211
        <Description("Last ETA update")> LastETAUpdate = 50212

    End Enum
End Namespace
