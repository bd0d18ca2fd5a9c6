' Keys 50070 to 50072, which lie between PRPGR.CYCLICORDER at 50001 and ORDERDETAIL's first key at
' 50100, so they collide with neither.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD.PRPPR
    <Description("Cyclic Order information")> Public Enum CYCLICORDER As Long

        <Description("Active Periodic Invoice Cycle ")> ActivePeriodicInvoiceCycle = 50070
        <Description("Periodic Invoice Cycle ")> PeriodicInvoiceCycle = 50071
        <Description("Periodic start date")> PeriodicStartDate = 50072

    End Enum
End Namespace
