' Holds the string code used when no item is selected.
Namespace CD

    Public Class TCDException

        ' Exceptions
        Public Const cNoItemSelected As String = "NIS"

    End Class

End Namespace
