' Keys 50900 to 50906, starting at PRPGR.ORDERPLANNINGDETAIL's value, each with display text.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD.PRPPR
    <Description("Order planning detail information")> Public Enum ORDERPLANNINGDETAIL As Long

        <Description("Action date")> ActionDate = 50900
        <Description("Bon number")> Bonnummer = 50901
        <Description("Driver")> Driver = 50902
        <Description("Container number")> Containernumber = 50903
        <Description("Action time")> ActionTime = 50904
        <Description("Truck type")> TruckType = 50905
        <Description("Contact info")> ContactInfo = 50906
        ''' <summary>
        ''' MaxOnPurchaseOrder and CycleDays reuse 50200 and 50201 from ORDERDETAIL. They therefore
        ''' lie outside this enum's 509xx block and convert to the same Long as those members.
        ''' </summary>
        <Description("Maximum On Purchase Order")> MaxOnPurchaseOrder = 50200
        <Description("Cycle Days")> CycleDays = 50201

    End Enum
End Namespace
