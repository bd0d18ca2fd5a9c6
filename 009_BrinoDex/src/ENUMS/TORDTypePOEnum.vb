' Short codes 0 to 2; All is both zero and the default.
Namespace ENUMS
    Public Enum TORDTypePOEnum As Short
        All = 0
        PurchaseOnlyNormalSalesOrder = 1
        PurchaseOnlySpecialSalesOrder = 2
    End Enum
End Namespace
