' Separate bits 1 to 8; FilterByArticle Or FilterBySupplier yields 9.
Namespace ENUMS
    Public Enum TORDPURCHFilterEnum As Long
        FilterByArticle = 1
        FilterByOrderRange = 2
        FilterByPeriod = 4
        FilterBySupplier = 8
    End Enum
End Namespace
