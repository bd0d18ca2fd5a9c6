' Defines short lower-case text codes for package length units, from millimetre up to metre.
Imports WellaVan.BASE
Imports WellaVan.UTL


Namespace CD

Public Class TCDARTPackDimXYZ
    'Description
    Public Const ccentimeter As String = "cm"

    'Description
    Public Const cdecimeter As String = "dm"

    'Description
    Public Const cmeter As String = "m"

    'Description
    Public Const cmilimeter As String = "mm"


End Class

End Namespace
