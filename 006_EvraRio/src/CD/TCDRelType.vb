' Dotted type names that pair an upper-case prefix with its Id field, such as COMPA.CompaId.
Namespace CD

    Public Class TCDRelType

        Public Const cCOMPACompaId As String = "COMPA.CompaId"
        Public Const cDEPARDeparId As String = "DEPAR.DeparId"
        Public Const cEMPLOEmploId As String = "EMPLO.EmploId"
        Public Const cENTEREnterId As String = "ENTER.EnterId"
        Public Const cPRIVAPrivaId As String = "PRIVA.PrivaId"

    End Class

End Namespace
