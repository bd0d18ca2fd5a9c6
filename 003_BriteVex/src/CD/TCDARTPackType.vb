' Defines short text codes for the kinds of package, each three or four letters.
Namespace CD

Public Class TCDARTPackType

    Public Const cBottle As String = "BOT"

    Public Const cBox As String = "BOX"

    Public Const cPallet As String = "PAL"

    Public Const cRestPallet As String = "RPAL"

    Public Const cSac As String = "SAC"

End Class

End Namespace
