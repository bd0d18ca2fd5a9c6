Namespace ENUMS
    ''' <summary>
    ''' Vorerst in der Tabelle LyARTValId wird nicht der ImportState abgespeichert
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TARTIMRLGStateCdEnum As Short
        ''' <summary>
        ''' The values are -1, 0, 1, 2, then 4, then 6 (4 * 3 \ 2 with integer division), then 7 and
        ''' 8.
        ''' </summary>
        ErrorOccuredDuringImport = -1
        IsImportedByETL
        IsExportedByETL
        IsReleased
        IsTransferredToVersion = IsReleased * 2
        IsCompleteTransferredToVersion = IsTransferredToVersion * 3 \ 2
        FileZipped
        FilePublished
    End Enum
End Namespace
