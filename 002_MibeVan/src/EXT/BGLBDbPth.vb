Namespace EXT
    ''' <summary>
    ''' Adds no members; all behaviour comes from MibeVan.BASE.BGLBDbPth.
    ''' </summary>
    Public Class BGLBDbPth
        Inherits MibeVan.BASE.BGLBDbPth
    End Class
End Namespace
