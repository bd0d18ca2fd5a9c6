' Codes for status bar message types, all three letters long except one.
Namespace CD

    Public Class TCDStatusbarType

        'StatusbarType
        Public Const cCreating As String = "CRT"
        Public Const cError As String = "ERR"
        Public Const cInvalid As String = "INV"
        Public Const cLocked As String = "LCK"
        ''' <summary>
        ''' This is the only value here that is not three letters long.
        ''' </summary>
        Public Const cNoRight As String = "NORIGHT"
        Public Const cProcessing As String = "PRC"
        Public Const cPrinting As String = "PRT"
        Public Const cReady As String = "RDY"
        Public Const cWarning As String = "WRN"

    End Class

End Namespace
