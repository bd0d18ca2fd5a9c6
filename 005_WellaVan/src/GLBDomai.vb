Imports System.Collections.ObjectModel

''' <summary>
''' Domain registry record under the name the core part uses; the record is EXT.TGLBDomaiExt.
''' </summary>
Public Class GLBDomai
    Inherits EXT.TGLBDomaiExt

End Class

Public Class GLBDomaiColl
    Inherits Collection(Of GLBDomai)

End Class

Public Class GLBDomaiCollObs
    Inherits ObservableCollection(Of GLBDomai)

End Class
