Imports Xunit

Public Class CatalogueTests

    <Fact>
    Public Sub ErrorCodesGiveTheirTextsFromTheResources()
        Dim lInfo = New BriteVex.CD.TCDARTErrorHandling.ErrorDescription().GetInfo(BriteVex.CD.TCDARTErrorHandling.BARTInfoSL.GetARTArticByArticleNameFromLocal.NoArticleFound)

        Assert.Equal("Article_can_t_be_found", lInfo.ErrorDescription)
        Assert.Equal("Select_other_article", lInfo.Help)
    End Sub

    <Fact>
    Public Sub ImportFileNameGivesBrandSupplierDescriptionAndSplitCharacter()
        Dim lInfo As New BriteVex.TYPES.TImportInfoType With {.SelectedFile = "C:\import\GAU_123_456.csv", .DelimiterString = "TAB"}

        Assert.Equal("GAU", lInfo.FileBrand)
        Assert.Equal(123L, lInfo.FileSupplierId)
        Assert.Equal("456", lInfo.FileDescription)
        Assert.Equal(ControlChars.Tab, lInfo.Delimiter)
    End Sub

End Class
