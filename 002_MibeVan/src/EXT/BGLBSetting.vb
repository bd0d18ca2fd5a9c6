Namespace EXT
    ''' <summary>
    ''' Adds no members, so all behaviour comes from MibeVan.BASE.BGLBSetting.
    ''' </summary>
    Public Class BGLBSetting
        Inherits MibeVan.BASE.BGLBSetting
    End Class
End Namespace
