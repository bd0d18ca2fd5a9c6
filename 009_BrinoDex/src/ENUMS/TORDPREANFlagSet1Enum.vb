' Bit values 1, 2 and 4 that combine with Or: 1 Or 4 gives 5.
Namespace ENUMS
    Public Enum TORDPREANFlagSet1Enum As Short
        ArticleOnDifferentLine = 1
        ArticleReplaced = 2
        AfterAnnouncement = 4
    End Enum
End Namespace
