Namespace ENUMS
    ''' <summary>
    ''' Codes run down from -100 to -109, one per failure.
    ''' </summary>
    Public Enum ARTImportReleaseExceptionEnum
        ''' <summary>
        ''' Values are set explicitly, so reordering members never changes a code.
        ''' </summary>
        OneOrMoreParamsNotFound = -100
        ErrorGettingParams = -101
        ErrorGettingToBeReleasedCollection = -102
        ErrorReleasingImport = -103
        ErrorFileNotFound = -104
        ErrorFailedDirectoryNotFound = -105
        ErrorPassedDirectoryNotFound = -106
        ErrorFailedFileNotFound = -107
        ErrorPassedFileNotFound = -108
        ''' <summary>
        ''' A member added below without a value would take -108, the same code as
        ''' ErrorPassedFileNotFound.
        ''' </summary>
        SupplierNotFound = -109
    End Enum
End Namespace
