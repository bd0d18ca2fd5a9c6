' Holds three fixed string constants, named for property group, property and root.
Namespace CD
Public Class TCDPRPPointer
    Public Const cPropertyGroup As String = "PRPGRID"
    Public Const cProperty As String = "PRPPRID"
    Public Const cRoot As String = "XXX"
End Class
End Namespace
