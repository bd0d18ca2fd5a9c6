' Short article state codes: Unknown is -1 and the rest run from 0 to 14, with 3, 4 and 10 unused,
' so not every number in that range is a member.
Namespace ENUMS.AUTOMOTIVE
    Public Enum TAutomotiveArticleStateEnum As Short
        Unknown = -1
        InPreparation = 0
        Normal = 1
        NotAvailable = 2
        OnlySuppliedInPartsList = 5
        GrpahicWithText = 6
        PseudoArticle = 7
        ArticleToBeDiscontinued = 8
        NoLongerSuppliedByManufacturer = 9
        OnDemand = 11
        NotSuppliedIndividually = 12
        ToBeDiscontinuedInPreparation = 13
        ThisArticleIsNoLongerShowntoWholeSalers = 14
    End Enum
End Namespace
