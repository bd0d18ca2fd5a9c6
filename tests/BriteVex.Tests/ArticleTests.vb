Imports BriteVex.EXT
Imports Xunit

Public Class ArticleTests

    ' TARTArticExt's constructor fills its image list, whose items hold a WPF image that Mono
    ' can't load; the records here are made without running it.
    Private Shared Function NewArticle() As TARTArticExt
        ' Every field of the result starts as Nothing or zero, so each fact sets the fields it
        ' reads.
        Return CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TARTArticExt)), TARTArticExt)
    End Function

    <Fact>
    Public Sub FlagsAreStoredInTheFlagWordsAndNotifiedUnderTheirNames()
        Dim lArticle As TARTArticExt = NewArticle()
        Dim lNotified As New List(Of String)
        ' This collects each property name raised, so the fact can see which names a flag setter
        ' notifies.
        AddHandler lArticle.PropertyChanged, Sub(s, e) lNotified.Add(e.PropertyName)

        ' Setting IsNoStockArticle also raises a change for IsNoSalesArticle, yet IsNoSalesArticle
        ' stays false.
        lArticle.IsNoStockArticle = True
        lArticle.IsService = True
        lArticle.InvoiceAtOrderEndDelivery = True

        ' The three setters leave fldFlagSet1 at 258 (2 Or 256) and fldFlagSet2 at 2.
        Assert.Equal(CShort(2 Or 256), lArticle.fldFlagSet1)
        Assert.Equal(CShort(2), lArticle.fldFlagSet2)
        Assert.False(lArticle.IsNoSalesArticle)
        Assert.Contains("IsNoStockArticle", lNotified)
        Assert.Contains("IsNoSalesArticle", lNotified)
        Assert.Contains("IsService", lNotified)
    End Sub

    <Fact>
    Public Sub FillInBlanksTakesOnlyTheBlankFieldsFromTheSource()
        Dim lTarget As TARTArticExt = NewArticle()
        Dim lSource As TARTArticExt = NewArticle()
        lTarget.fldName = "A1" : lTarget.fldDescription2 = "own"
        ' fldFlagSet1 = 5 sets bits 1 and 4. After the fill, the target reads these as
        ' IsNoSalesArticle and IsNoPurchaseArticle.
        lSource.fldName = "B2" : lSource.fldDescription1 = "from source" : lSource.fldDescription2 = "other" : lSource.fldFlagSet1 = 5

        ' Fields the target already holds (the name and fldDescription2) keep their values. The
        ' blank fldDescription1 and the flags set in the source come over.
        lTarget.FillInBlanks(lSource)

        Assert.Equal("A1", lTarget.fldName)
        Assert.Equal("from source", lTarget.fldDescription1)
        Assert.Equal("own", lTarget.fldDescription2)
        Assert.True(lTarget.IsNoSalesArticle)
        Assert.True(lTarget.IsNoPurchaseArticle)
    End Sub

    <Fact>
    Public Sub ImportSetNameGivesTypeBrandRegionAndDate()
        ' The parts of the file name are read apart from the folder and the extension:
        ' "Art_SALES_GAU_BE_20201021T000000.csv" gives type SALES, brand GAU, region BE and the
        ' date-time text.
        Dim lSet As New TARTSETHDExt With {.fldSetName = "C:\sets\Art_SALES_GAU_BE_20201021T000000.csv"}

        Assert.Equal("SALES", lSet.Type)
        Assert.Equal("GAU", lSet.Brand)
        Assert.Equal("BE", lSet.RegionLanguage)
        Assert.Equal("20201021T000000", lSet.DateAsyyyyMMddhhmmss)
    End Sub

    <Fact>
    Public Sub PurchaseTimeIncludeAndReserveShareOneRequestFlag()
        Dim lTime As New TARTPUTIMExt
        ' Clear sets the defaults: included, purchased and not reserved.
        lTime.Clear()
        Assert.True(lTime.Include AndAlso lTime.Purchase AndAlso Not lTime.Reserve)

        ' Reserve and Purchase exclude each other, and reserving keeps Include on.
        lTime.Reserve = True
        Assert.True(lTime.Include)
        Assert.False(lTime.Purchase)

        ' Turning Include off also turns Reserve off, and the flag word then holds the DELETED
        ' request value.
        lTime.Include = False
        Assert.False(lTime.Reserve)
        Assert.Equal(CShort(BriteVex.ENUMS.C_FLAGREQUEST.DELETED), lTime.fldFlagset1)
    End Sub

    <Fact>
    Public Sub DocumentNameIsSimplifiedWithoutItsLanguageButWithItsExtension()
        ' A "_EN" before the extension is dropped and the extension is kept, but a ".url" file
        ' loses its extension altogether.
        Assert.Equal("Manual.pdf", New TARTDocumExt With {.fldFileName = "Manual_EN.pdf"}.FileNameSimplified)
        Assert.Equal("Manual.pdf", New TARTDocumExt With {.fldFileName = "Manual.pdf"}.FileNameSimplified)
        Assert.Equal("Guide", New TARTDocumExt With {.fldFileName = "Guide.url"}.FileNameSimplified)
    End Sub

    <Fact>
    Public Sub ClearResetsTheExtraFiguresOfASupplierRow()
        ' Clear must zero these two extra figures as well.
        Dim lSupplier As New TARTPUDECExt With {.Revenue = 1200D, .RevenuePercentage = 12.5D}

        lSupplier.Clear()

        Assert.Equal(0D, lSupplier.Revenue)
        Assert.Equal(0D, lSupplier.RevenuePercentage)
    End Sub

    <Fact>
    Public Sub AnEmptyPickByLightListSurvivesARoundTrip()
        Dim lEmpty As New BriteVex.TYPES.TArticlePickByLightInformationCollTypes

        ' An empty list's text reads back as an empty list, not as one blank record.
        Assert.Empty(New BriteVex.TYPES.TArticlePickByLightInformationCollTypes().Deserialize(lEmpty.Serialize()))
    End Sub

End Class
