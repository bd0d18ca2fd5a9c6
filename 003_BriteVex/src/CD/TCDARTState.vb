Namespace CD

''' <summary>
''' Same codes as TCDARTGroupState; TCDArticState uses a different set.
''' </summary>
Public Class TCDARTState
    'Dominio
    Public Const cACT As String = "ACT"           'Active State
    Public Const cCRE As String = "CRE"           'Created State
    Public Const cDEL As String = "DEL"           'Deleted State

End Class

End Namespace
