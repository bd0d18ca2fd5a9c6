' Ordered collection of extended property-grid definitions, without change notifications.
Imports NorvaTo.EXT

Namespace TYPES
    Public Class TPropertyGridItemCollExt
        Inherits ObjectModel.Collection(Of TPropertyGridItemExt)

    End Class
End Namespace
