' State codes ordered by value in the listed sequence; -1 marks the error state, and 3 and 5 are
' unused.
Namespace ENUMS
    Public Enum TARTIMSLGStateCdEnum As Short
        ErrorOccuredDuringImport = -1
        IsImportedByETL = 0
        IsExportedByETL = 1
        IsReleased = 2
        IsTransferredToVersion = 4
        IsCompleteTransferredToVersion = 6
        FileZipped = 7
        FilePublished = 8
        FileUnZipped = 9
        VersionLaunched = 10
    End Enum
End Namespace
