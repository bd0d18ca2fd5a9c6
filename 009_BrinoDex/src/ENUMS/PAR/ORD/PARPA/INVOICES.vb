' Single key 13000, the same number as PARPARGR.Invoices, with display text.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum INVOICES As Long

        <Description("Path")> Path = 13000

    End Enum
End Namespace
