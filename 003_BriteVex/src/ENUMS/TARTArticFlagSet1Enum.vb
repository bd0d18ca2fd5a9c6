Namespace ENUMS
    Public Enum TARTArticFlagSet1Enum As Short
        ''' <summary>
        ''' One bit per member. All ten combined with Or give 1023, well inside Short.
        ''' </summary>
        IsNoSalesArticle = 1 '&H1
        IsNoStockArticle = 2 '&H2
        IsNoPurchaseArticle = 4 '&H4
        IsProductionArticle = 8 '&H8
        HasBom = 16 '&H10
        IsTask = 32 '&H20
        IsCall = 64 '&H40
        IsComment = 128 '&H80
        IsService = 256 '&H100
        IsExternalService = 512 '&H200
    End Enum
End Namespace
