Namespace EXT
    ''' <summary>
    ''' Adds no members; all behaviour comes from MibeVan.BASE.BGLBDomai.
    ''' </summary>
    Public Class BGLBDomai
        Inherits MibeVan.BASE.BGLBDomai
    End Class
End Namespace
