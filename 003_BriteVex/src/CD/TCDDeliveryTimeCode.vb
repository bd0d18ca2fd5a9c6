' Defines the two delivery time codes, the same ones that TCDDeliveryTime lists.
Imports WellaVan.BASE
Imports WellaVan.UTL


Namespace CD

Public Class TCDDeliveryTimeCode
    'Description
    Public Const WorkDays As String = "WD"

    'Description
    Public Const Days As String = "D"


End Class

End Namespace
