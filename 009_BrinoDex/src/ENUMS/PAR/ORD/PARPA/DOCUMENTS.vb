' Keys in the 8000 block, the same number PARPARGR.Documents uses; each DescriptionAttribute holds
' the member's display text.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum DOCUMENTS As Long

        <Description("Can print order")> CanPrintOrder = 8000
        <Description("Can print delivery note")> CanPrintDeliveryNote = 8001
        <Description("Can print CMR")> CanPrintCMR = 8002


    End Enum
End Namespace
