' Two Short modes numbered from 1, so 0 is not a defined member.
Namespace ENUMS
    Public Enum TARTImportSalesModeEnum As Short
        ONLYINSERT = 1
        ONLYOVERWRITELOWERPRICES = 2
    End Enum
End Namespace
