Namespace CD

''' <summary>
''' Only two type codes exist, ART and GRP, three letters each.
''' </summary>
Public Class TCDARTType

    Public Const cART As String = "ART"           'State Art 

    Public Const cGRP As String = "GRP"           'State Group 

End Class

End Namespace
