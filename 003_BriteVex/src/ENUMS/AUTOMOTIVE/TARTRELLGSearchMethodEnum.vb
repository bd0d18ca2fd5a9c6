' Short search-method codes 1 to 4, with Undefined at 0 as the default value of an unset field.
Imports DrameLia_TYPES.ATT
Namespace ENUMS.AUTOMOTIVE
    Public Enum TARTRELLGSearchMethodEnum As Short
        Undefined = 0
        ArticleName = 1
        VIN = 2
        LicensePlate = 3
        Mmt = 4
    End Enum
End Namespace
