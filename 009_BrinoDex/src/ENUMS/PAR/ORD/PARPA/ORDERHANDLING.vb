' Keys 4000 and 4001, placed in the block that PARPARGR.OrderHandling numbers 4000.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum ORDERHANDLING As Long

        <Description("Export to ERP")> ExportToERP = 4000
        <Description("Assign keep or cancel")> AssignKeepOrCancel = 4001

    End Enum
End Namespace
