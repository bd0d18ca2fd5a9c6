' Negative Short codes -101 and -102 named for barcode lookup outcomes.
Namespace ENUMS
    Public Enum TARTBarcodeIdent As Short
        NoArticleComposed = -101
        NoUniqueArticleFound = -102
    End Enum
End Namespace
