' Defines upper-case text codes for article units of length, area, volume, capacity, mass and
' pieces.
Namespace CD

''' <summary>
''' These codes are upper case, while TCDARTPackDimWeight and TCDARTPackDimXYZ use lower case, so
''' the same unit does not match across the two sets under a case-sensitive comparison.
''' </summary>
Public Class TCDArticDim
    'Dominio
    Public Const cCentimeter As String = "CM"             'CENTIMETER
    Public Const cDeciliter As String = "DL"             'DECILITTER
    Public Const cGram As String = "G"            'GRAM
    Public Const cKilogram As String = "KG"             'KILOGRAM
    Public Const cLiter As String = "L"             'LITER
    Public Const cMeter As String = "M"             'METER
    Public Const cSquaremeter As String = "M2"             'SQUARE METER
    Public Const cCubicmeter As String = "M3"             'CUBIC METER
    Public Const cMilimeter As String = "MM"             'MILLIMETER
    Public Const cPiece As String = "STK"             'Piece
    Public Const cTon As String = "TON"             'TON

End Class

End Namespace
