' File kinds numbered 1 to 3, leaving 0 outside the enum.
Imports DrameLia_TYPES.ATT
Namespace ENUMS
    Public Enum TARTReleaseSuccesFileTypeEnum As Short
        ARTICLE = 1
        ALTER = 2
        REPLA = 3
    End Enum
End Namespace
