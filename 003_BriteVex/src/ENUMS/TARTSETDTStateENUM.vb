Imports DrameLia_TYPES.ATT
Namespace ENUMS
    ''' <summary>
    ''' Values are not contiguous: 3, 5 and 21 are unused, and Denied sits at 100.
    ''' </summary>
    Public Enum TARTSETDTStateENUM As Short

        NotConverted = 0
        Converted = 1
        Confirmed = 2
        Denied = 100

        'Toegevoegd voor File_Info van VERsion_Info
        TransferredToTables = 4
        CompletelyTransferred = 6

        Zipped = 7
        Published = 8
        Finished = 9

        ' Statusen voor Black box
        ToImportByBlackBox = 20
        CopiedToImportFolder = 22
        IsImportedByETL = 23
        IsExportedByETL = 24
        IsErrorByETL = 25
        AllFilesTransformedByETL = 26
        PublishedToServer = 28

    End Enum
End Namespace

Namespace ENUMS
    ''' <summary>
    ''' UNDEFINED is 0, which is the value an unassigned field holds.
    ''' </summary>
    Public Enum TARTSETDTTypeENUM As Short
        UNDEFINED = 0 ' Default value
        PURCH = 1     ' Purchase
        SALES = 2     ' Sales
        TRANS = 3     ' New Trans - General Translations
        PROP = 4      ' Property Translations
    End Enum
End Namespace
