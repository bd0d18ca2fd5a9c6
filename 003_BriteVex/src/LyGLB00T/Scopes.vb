Imports System.Configuration

Namespace Global.LyGLB00T.Scopes

''' <summary>
''' The signed-in session of the program: its user and the database the business objects use.
''' The connection string is the setting "LyGLB00T" of the program's (or test's) config file.
''' </summary>
Public Class CLASS_SESSION

    Public Shared Property CURRENT_SESSION As New CLASS_SESSION

    Public Property CURRENT_USER As New CLASS_USER

    Public Property CONNECTION_STRING As String = ConfigurationManager.ConnectionStrings("LyGLB00T")?.ConnectionString

End Class

Public Class CLASS_USER
    Public Property ID As Integer?
End Class

End Namespace
