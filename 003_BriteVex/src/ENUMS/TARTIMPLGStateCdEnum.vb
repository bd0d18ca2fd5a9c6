' Short-based import log states; most members count on from the one before, while several are
' computed from earlier members.
Namespace ENUMS
    ''' <summary>
    ''' Vorerst in der Tabelle LyARTValId wird nicht der ImportState abgespeichert
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TARTIMPLGStateCdEnum As Short
        ErrorOccuredDuringImport = -1
        IsImportedByETL
        IsExportedByETL
        IsReleased
        IsTransferredToVersion = IsReleased * 2
        ''' <summary>
        ''' IsTransferredToVersion is 2 * 2 = 4, so this is 4 * 3 \ 2 = 6 with integer division.
        ''' </summary>
        IsCompleteTransferredToVersion = IsTransferredToVersion * 3 \ 2
        IsReadyToBeZipped = 69
        FileZipped = 7
        FilePublished
        FileUnZipped
        IsMovedToImportFolderForTalend
        ''' <summary>
        ''' After FileZipped is reset to 7, FileUnZipped is 9, so this is 9 * 4 \ 3 = 12; the next
        ''' two are 13 and 14, and the last is 14 + 5 = 19.
        ''' </summary>
        IsImportedByTalend = FileUnZipped * 4 \ 3
        FileIsExportedByTalend
        FullVersionIsExportedByTalend
        IsMovedToCentralPath = FullVersionIsExportedByTalend + 5
    End Enum
End Namespace
