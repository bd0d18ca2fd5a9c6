' Holds one user-setting key string; TCDUserSetti is a separate class.
Namespace CD
Public Class TCDUSRSetti
    Public Const cDocumLastSelectedPath As String = "DOCUM.LASTSELECTPATH"
End Class
End Namespace
