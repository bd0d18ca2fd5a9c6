Imports BriteVex.EXT
Imports BriteVex.STRUCT
Imports Xunit

Public Class RecordTests

    <Fact>
    Public Sub CollectionTextRoundTripAndDeepCloneKeepEveryRecord()
        Dim lColl As New TARTBARANCollExt
        ' Two records with distinct values, so the text form, the clones and the index order can
        ' each be told apart.
        lColl.Add(New TARTBARANExt With {.fldARTARTIC_Name = "A1", .fldBarcode = "5400", .fldAscii = "x", .fldDummy_100 = ""})
        lColl.Add(New TARTBARANExt With {.fldARTARTIC_Name = "B2", .fldBarcode = "5401", .fldAscii = "y", .fldDummy_100 = "d"})

        Dim lBack As TARTBARANCollExt = New TARTBARANCollExt().Deserialize(lColl.Serialize())
        Dim lClone = lColl.DeepClone()
        ' Changing the deep clone's record must leave lColl's barcode at "5401", which shows the
        ' records were copied.
        lClone(1).fldBarcode = "changed"
        Dim lShallow = lColl.ShallowClone()
        ' Removing from the shallow clone must leave lColl with two records, which shows the clone
        ' is a list of its own.
        lShallow.RemoveAt(0)
        Dim lEmptyBack As TARTBARANCollExt = New TARTBARANCollExt().Deserialize(New TARTBARANCollExt().Serialize())

        Assert.Equal(2, lBack.Count)
        ' The fields are joined by "|@|" in the order name, barcode, ascii, dummy.
        Assert.Equal("B2|@|5401|@|y|@|d", lBack(1).Serialize())
        Assert.Equal("5401", lColl(1).fldBarcode)
        Assert.Equal(2, lColl.Count)
        Assert.Empty(lEmptyBack)
    End Sub

    <Fact>
    Public Sub SetHeaderGoesThroughItsV1StructWithFlags()
        ' The set fields, among them the flag word 4 and a date with a time of day, must come back
        ' identical through FillStruct_V1 and FillType_V1.
        Dim lSet As New TARTSETHDExt With {.fldStatus = 2, .fldSetId = 77, .fldSetName = "Art_PURCH_GAU_20201021T000000",
            .fldImportDateTime = New Date(2020, 10, 21, 8, 30, 0), .fldFlagSet1 = 4, .fldDummy_48 = "d"}

        Dim lBack As New TARTSETHDExt
        lBack.FillType_V1(lSet.FillStruct_V1())

        Assert.Equal(lSet.Serialize(), lBack.Serialize())
    End Sub

    <Fact>
    Public Sub ThriftFillWritesIntoTheStructTheCallerHandsIn()
        Dim lRecord As New TARTBARANExt With {.fldARTARTIC_Name = "A1", .fldBarcode = "5400", .fldAscii = "x", .fldDummy_100 = "d"}
        ' The struct is held As Object, as the Thrift methods take it. It is still a
        ' TARTBARANStruct after the fill, and FillTypeThrift reads the record back from it.
        Dim lStruct As Object = New TARTBARANStruct

        lRecord.FillStructThrift(lStruct)
        Dim lBack As New TARTBARANExt
        lBack.FillTypeThrift(lStruct)

        Assert.IsType(Of TARTBARANStruct)(lStruct)
        Assert.Equal(lRecord.Serialize(), lBack.Serialize())

        ' The same Thrift round trip, here for a customer sale with a decimal figure and two
        ' counters.
        Dim lSale As New TARTCSALEExt With {.fldArticleName = "A1", .fldPeriod = "2020-10", .fldCalculatedSale = 12.5D, .fldUserId = 3, .fldOrderCount = 4, .fldDummy_21 = "d"}
        Dim lSaleStruct As Object = New TARTCSALEStruct
        lSale.FillStructThrift(lSaleStruct)
        Dim lSaleBack As New TARTCSALEExt
        lSaleBack.FillTypeThrift(lSaleStruct)

        Assert.Equal(lSale.Serialize(), lSaleBack.Serialize())
    End Sub

    <Fact>
    Public Sub CustomerSaleSurvivesTheByteArray()
        Dim lSale As New TARTCSALEExt With {.fldArticleName = "A1", .fldPeriod = "2020-10", .fldCalculatedSale = 12.5D,
            .fldUserId = 3, .fldOrderCount = 4, .fldCustRELPointerId = 9, .fldAverageNetPrice = 1.25D, .fldCategoryId = 6}
        ' A one-record collection goes through the collection's own byte form.
        Dim lColl As New TARTCSALECollExt From {lSale}

        ' Both the single record and the collection must read back from bytes to the same text as
        ' the original.
        Dim lBack As TARTCSALEExt = New TARTCSALEExt().FromByteArray(lSale.ToByteArray())
        Dim lCollBack = New TARTCSALECollExt().FromByteArray(lColl.ToByteArray())

        Assert.Equal(lSale.Serialize(), lBack.Serialize())
        Assert.Equal(lSale.Serialize(), lCollBack(0).Serialize())
    End Sub

    <Fact>
    Public Sub StatisticTextRoundTripKeepsVar1To10()
        ' Var1 holds a fraction (1.5), so the text form must keep its decimal part.
        Dim lStat As New TARTSTATCExt With {.fldBrandShortCode = "BR", .fldArticleName = "A1", .fldVar1 = 1.5F, .fldVar2 = 20,
            .fldVar3 = 30, .fldVar4 = 40, .fldVar5 = 50, .fldVar6 = 60, .fldVar7 = 70, .fldVar8 = 80, .fldVar9 = 90, .fldVar10 = 100, .fldDummy20 = ""}

        Dim lBack As TARTSTATCExt = New TARTSTATCExt().Deserialize(lStat.Serialize())
        ' Nothing strings are written as empty fields. The expected text has 13 fields: empty
        ' brand, empty name, "2" for Var1, nine zeros for Var2 to Var10, and an empty dummy.
        Dim lNoText As New TARTSTATCExt With {.fldBrandShortCode = Nothing, .fldArticleName = Nothing, .fldVar1 = 2, .fldDummy20 = Nothing}

        Assert.Equal(lStat.Serialize(), lBack.Serialize())
        Assert.Equal("|@||@|2|@|0|@|0|@|0|@|0|@|0|@|0|@|0|@|0|@|0|@|", lNoText.Serialize())
    End Sub

    <Fact>
    Public Sub EnumTextsComeFromTheResources()
        ' The SEARCH group's description is "Search".
        Assert.Equal("Search", BriteVex.ENUMS.EnumHelper.GetEnumDescription(BriteVex.ENUMS.PAR.ART.PARPARGR.SEARCH))
    End Sub

End Class
