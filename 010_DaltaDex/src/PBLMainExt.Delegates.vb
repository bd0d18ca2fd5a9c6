Partial Public Class PBLMainExt
    Inherits PBLMainBase
    ''' <summary>
    ''' Takes no arguments and returns nothing, so any target method must match that signature
    ''' exactly.
    ''' </summary>
    Public Delegate Sub AddArticlesFromInformexDelegate()
End Class
