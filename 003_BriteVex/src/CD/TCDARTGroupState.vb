Imports WellaVan.BASE
Imports WellaVan.UTL

Namespace CD

''' <summary>
''' Group state codes, the same three values as TCDARTState.
''' </summary>
Public Class TCDARTGroupState
    'Dominio
    Public Const cACT As String = "ACT"           'Active State
    Public Const cCRE As String = "CRE"           'Created State
    Public Const cDEL As String = "DEL"           'Deleted State

End Class

End Namespace
