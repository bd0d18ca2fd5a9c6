' Keys 51000 to 51002 in the block PRPGR.RENTWMSORDER opens; StartDT and EndDT are labelled as
' date and time values.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD.PRPPR
    <Description("Rent or WMS order information")> Public Enum RENTWMSORDER As Long

        <Description("Container number")> ContainerNumber = 51000
        <Description("Start date and time")> StartDT = 51001
        <Description("End date and time")> EndDT = 51002

    End Enum
End Namespace
