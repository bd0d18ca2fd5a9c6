' Defines short text codes for package weight units, from milligram up to ton.
Namespace CD

Public Class TCDARTPackDimWeight
    'Description
    Public Const cgram As String = "g"

    'Description
    Public Const ckilogram As String = "kg"

    'Description
    Public Const cmilligram As String = "mg"

    'Description
    Public Const cton As String = "ton"

End Class

End Namespace
