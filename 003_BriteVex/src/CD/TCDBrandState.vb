Imports WellaVan.BASE
Imports WellaVan.UTL

Namespace CD

''' <summary>
''' Short codes, not strings: zero marks the default brand, one any other.
''' </summary>
Public Class TCDBrandState
    'Dominio
    Public Const cBrandIsDefault As Short = 0       'Defaul Brand 
    Public Const cBrandIsOther As Short = 1       'Other Brand 

End Class

End Namespace
