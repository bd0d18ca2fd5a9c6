Namespace CD

''' <summary>
''' Holds the same ACT, CRE and DEL state codes as TCDARTState.
''' </summary>
Public Class TCDARTSupplierId
    'Dominio
    Public Const cACT As String = "ACT"           'Active State
    Public Const cCRE As String = "CRE"           'Created State
    Public Const cDEL As String = "DEL"           'Deleted State

End Class

End Namespace
