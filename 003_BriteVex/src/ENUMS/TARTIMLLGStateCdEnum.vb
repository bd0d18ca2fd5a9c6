Namespace ENUMS
    ''' <summary>
    ''' Vorerst in der Tabelle LyARTValId wird nicht der ImportState abgespeichert
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TARTIMLLGStateCdEnum As Short
        ''' <summary>
        ''' Members without a value count on by one: 0, 1 and 2, then 4, then 4 * 3 \ 2 = 6, then 7
        ''' to 10.
        ''' </summary>
        ErrorOccuredDuringImport = -1
        IsImportedByETL
        IsExportedByETL
        IsReleased
        IsTransferredToVersion = IsReleased * 2
        IsCompleteTransferredToVersion = IsTransferredToVersion * 3 \ 2
        FileZipped
        FilePublished
        FileUnZipped
        VersionLaunched
    End Enum
End Namespace
