' Two GUID-formatted string constants, a supplier short code and a default truck key.
Namespace TYPES.TCDProperty.PL.REL
    Public Class SUPPLIER
        Public Const SupplierShortCode As String = "{E0C4EE42-3DEE-4FCB-B2DE-44B3E739955D}"
        Public Const DefaultTruck As String = "{F30ABECD-1925-4B0B-813E-2722B1CBF730}"
    End Class
End Namespace
