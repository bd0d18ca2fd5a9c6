' Single key 10000, sharing its number with PARPARGR.KeepOrCancel.
Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    Public Enum KEEPORCANCEL As Long

        <Description("Automatic cancel period")> AutomaticCancelPeriod = 10000

    End Enum
End Namespace
