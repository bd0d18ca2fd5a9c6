' Failure codes 1 to 4; 0 is not a member, so an unset value names no failure.
Imports DrameLia_TYPES.ATT
Namespace ENUMS
    Public Enum TARTReleaseFailedEnum As Short
        ConversionError = 1
        NoCorrectReplaNumber = 2
        NumberAndPriceError = 3
        ParameterIsNullError = 4
    End Enum
End Namespace
