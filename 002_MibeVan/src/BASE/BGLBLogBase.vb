' Holds shared log state: a log collection, a maximum of 100 entries and a current log entry, all
' created once by the shared constructor.
Namespace BASE
Public Class BGLBLogBase
    Inherits MibeVan.CORE.GLBSharedCore

    'Shared objects
    Public Shared Property TGLBLogColl As WellaVan.EXT.TGLBLogCollExt
    Public Shared Property MaximumLogEntries As Integer

    Public Shared Property CurrentGLBLog As WellaVan.EXT.TGLBLogExt

    Shared Sub New()

        TGLBLogColl = New WellaVan.EXT.TGLBLogCollExt
        MaximumLogEntries = 100

        CurrentGLBLog = New WellaVan.EXT.TGLBLogExt
    End Sub


End Class
End Namespace
