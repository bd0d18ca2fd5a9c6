' Negative price lookup codes from -103 down to -128 with gaps; -103 equals
' TARTReturnCodesBARTInfoSLEnum.FileNotFound, so the two enums overlap in value.
Namespace ENUMS
    Public Enum TBARTPriceSLEnum As Short
        NoReposPathFound = -103
        NoIntArticleCode = -104
        NoActivePurchaseVersionFound = -105
        PathToPurchasePriceNotFound = -106
        NoPurchasePriceFound = -107
        NoArticlePriceGroupFound = -110
        NoActiveSalesVersionFound = -125
        PathToSalesPriceNotFound = -127
        NoSalesPriceFound = -128
    End Enum
End Namespace
