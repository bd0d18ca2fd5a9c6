' Single key 51100, the same number as PRPGR.REPAIRORDER, with display text.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD.PRPPR
    <Description("Repair order information")> Public Enum REPAIRORDER As Long

        <Description("Container number")> ContainerNumber = 51100

    End Enum
End Namespace
