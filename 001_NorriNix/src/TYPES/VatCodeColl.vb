' A plain list of VatCode items. Unlike the other collection types here, it is not marked
' Serializable.
Namespace TYPES
    Public Class VatCodeColl
        Inherits ObjectModel.Collection(Of VatCode)
    End Class
End Namespace
