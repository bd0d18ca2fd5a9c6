' Same scope values as the article scope enum: ELOCAL 1, EGlobal 2, EBOTH 3.
Namespace ENUMS
    Public Enum TARTBarcodeSearchEnum As Short
        ELOCAL = 1
        EGlobal = 2
        EBOTH = 3
    End Enum
End Namespace
