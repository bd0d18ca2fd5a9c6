Imports NorvaTo.STRUCT
Imports WellaVan.BASE
Imports WellaVan.UTL
Imports BriteVex.BASE
Namespace CD


''' <summary>
''' Article state codes; unlike TCDARTState it has BLK and NEW but no CRE.
''' </summary>
Public Class TCDArticState
    'Dominio
    Public Const cActive As String = "ACT"          'Active State
    Public Const cBlocked As String = "BLK"          'Blocked State
    Public Const cDeleted As String = "DEL"          'Deleted State
    Public Const cNew As String = "NEW"          'New State

End Class

End Namespace
