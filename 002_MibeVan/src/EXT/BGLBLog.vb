Namespace EXT
    ''' <summary>
    ''' Adds no members; all behaviour comes from MibeVan.BASE.BGLBLog.
    ''' </summary>
    Public Class BGLBLog
        Inherits MibeVan.BASE.BGLBLog

    End Class

End Namespace
