Imports Xunit

Public Class CatalogueTests

    <Fact>
    Public Sub ErrorCodesGiveTheirTextsFromTheResources()
        ' The error key is the constant nested under BARTInfoSL.GetARTArticByArticleNameFromLocal,
        ' and GetInfo gives its description and help texts.
        Dim lInfo = New BriteVex.CD.TCDARTErrorHandling.ErrorDescription().GetInfo(BriteVex.CD.TCDARTErrorHandling.BARTInfoSL.GetARTArticByArticleNameFromLocal.NoArticleFound)

        Assert.Equal("Article_can_t_be_found", lInfo.ErrorDescription)
        Assert.Equal("Select_other_article", lInfo.Help)
    End Sub

    <Fact>
    Public Sub ImportFileNameGivesBrandSupplierDescriptionAndSplitCharacter()
        ' "GAU_123_456.csv" gives brand GAU, supplier id 123 as a Long and description "456". The
        ' delimiter name "TAB" becomes the tab character.
        Dim lInfo As New BriteVex.TYPES.TImportInfoType With {.SelectedFile = "C:\import\GAU_123_456.csv", .DelimiterString = "TAB"}

        Assert.Equal("GAU", lInfo.FileBrand)
        Assert.Equal(123L, lInfo.FileSupplierId)
        Assert.Equal("456", lInfo.FileDescription)
        Assert.Equal(ControlChars.Tab, lInfo.Delimiter)

        ' The description part keeps its space and its leading zeros: "Spring 007".
        lInfo.SelectedFile = "C:\import\GAU_123_Spring 007.csv"
        Assert.Equal("Spring 007", lInfo.FileDescription)
    End Sub

    <Fact>
    Public Sub EnumDescriptionIsFoundWhenAListIsGivenToo()
        ' An empty list passed along with the value still yields the value's own description.
        Assert.Equal("Search", BriteVex.ENUMS.EnumHelper.GetEnumDescription(New List(Of String), BriteVex.ENUMS.PAR.ART.PARPARGR.SEARCH))
    End Sub

    <Fact>
    Public Sub ParameterCatalogueFindsAnEntryByDomainGroupAndId()
        ' The entry is found by domain Guid, group enum and parameter enum: SearchLimit in group
        ' SEARCH is "Search_limit", with sequence 3.
        Dim lInfo = New BriteVex.TYPES.TARTParameterDescription2Type().GetInfo(New Guid(BriteVex.DomainInfo.DomainUid),
            BriteVex.ENUMS.PAR.ART.PARPARGR.SEARCH, BriteVex.ENUMS.PAR.ART.PARPA.SEARCH.SearchLimit)

        Assert.Equal("Search_limit", lInfo.flxName)
        Assert.Equal(3, lInfo.flxSequence)
    End Sub

    <Fact>
    Public Sub OldParameterCatalogueFindsAnEntryByKey()
        ' The older catalogue is keyed by the value of an MNMArticle constant, and the entry gives
        ' the parameter code and title asserted below.
        Dim lInfo = New BriteVex.TYPES.TARTParameterDescriptionType().GetInfo(BriteVex.TYPES.TCDARTParameter.PL.MNMArticle.cART_DEFAULTGROUPID)

        Assert.Equal("pART_DEFAULTGROUPID", lInfo.ParameterCd)
        Assert.Equal("Default_group_id0", lInfo.Title)
    End Sub

    <Fact>
    Public Sub RightsCatalogueFindsARightByKey()
        ' MNMArticle2.CanOpen is right "ARTArticOpen" with id 1000. For MNMGroups.CanEdit, the
        ' catalogue's id must equal the RightId.CanEdit enum value.
        Dim lInfo = New BriteVex.TYPES.TARTSecurityDescriptionType().GetInfo(BriteVex.TYPES.TCDARTSecurity.PL.MNMArticle2.CanOpen)

        Assert.Equal("ARTArticOpen", lInfo.RightCd)
        Assert.Equal(1000L, lInfo.RightId)
        Assert.Equal(CLng(BriteVex.TYPES.TCDARTSecurity.PL.MNMGroups.RightId.CanEdit),
                     New BriteVex.TYPES.TARTSecurityDescriptionType().GetInfo(BriteVex.TYPES.TCDARTSecurity.PL.MNMGroups.CanEdit).RightId)
    End Sub

    <Fact>
    Public Sub PropertyCatalogueFindsAPropertyByKeyAndByGroupAndId()
        ' There are two lookups: by the key Guid string, and by domain "ART" with group 10000 and
        ' id 10001.
        Dim lCatalogue As New BriteVex.TYPES.TARTPropertyDescriptionType

        Assert.Equal("ART|STOCK_INFORMATION|QuantityInStock", lCatalogue.GetInfo("{537A5050-231D-46A0-B60C-9047FED2AD23}").Key)
        Assert.Equal("QuantityReserved", lCatalogue.GetInfoByGroupIdAndPropertyId("ART", 10000, 10001).Name)
    End Sub

End Class
