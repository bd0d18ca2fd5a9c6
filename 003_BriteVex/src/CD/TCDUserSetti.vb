' Holds one user-setting key string; TCDUSRSetti is a separate class.
Namespace CD
Public Class TCDUserSetti
    Public Const cLastSearchMode As String = "ARTIC_LASTSEARCHMODE"
End Class
End Namespace
