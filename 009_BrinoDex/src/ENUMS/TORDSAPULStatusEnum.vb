' Short codes 0 to 2; an unset field reads as OpenSalesPurchaseLink.
Namespace ENUMS
    Public Enum TORDSAPULStatusEnum As Short
        OpenSalesPurchaseLink = 0
        SentSalesPurchaseLink = 1
        CompleteSalesPurchaseLink = 2
    End Enum
End Namespace
