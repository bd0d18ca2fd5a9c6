' Defines eleven type codes as text; the first six are the ones TCDARTTrans lists, and the other
' five are not in that list.
Imports WellaVan.BASE
Imports LyMNM_TYPES.TYP

Namespace CD

Public Class TCDARTTransType

    Public Const cEPLAN As String = "EPLAN"

    Public Const cINTCODE As String = "INTCODE"

    Public Const cCATEGORY As String = "CATEGORY"

    Public Const cCONVERSION As String = "CONVERSION"

    ''' <summary>
    ''' Some constant names differ from their values, for example cPLANMANAGERCONVERSION holds
    ''' PLANMCONV.
    ''' </summary>
    Public Const cPLANMANAGERCONVERSION As String = "PLANMCONV"

    Public Const cINFORMEXCONVERSION As String = "INFORMEXCONV"

    Public Const cHIDEALTERNATIVES As String = "HIDEALTERNATIVES"
    Public Const cAlterBrandsTD As String = "AlterBrandsTD"

    Public Const cTECCOMBuyerNumber As String = "TECCOMBUYERNUMBER"
    Public Const cTECCOMSellerNumber As String = "TECCOMSELLERNUMBER"
    Public Const cWIUSE As String = "WIUSE"
End Class

End Namespace
