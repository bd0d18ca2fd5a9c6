Imports NorriNix.CD.TCDPriceCalculationFlow
Imports NorriNix.EXT
Imports NorriNix.STRUCT.EXT
Imports NorriNix.STRUCT.TYPES
Imports Xunit

Public Class PricingTests

    <Fact>
    Public Sub PriceListTravelsWithItsFileChunk()
        Dim lPriceLists As New TINVPRLSTCollObsExt
        lPriceLists.Add(New TINVPRLSTExt With {.fldBrand = "BR", .fldVersion = 3, .fldPassword = "pw", .fldCategoryId = 5, .fldCustomerId = 9, .fldDummy_34 = ""})
        ' The transfer pairs one price list struct with a chunk of file data: part 1 of 2,
        ' carrying 3 bytes.
        Dim lTransfer As New TINVPRLSTStructExt_V1 With {
            .TINVPRLSTStruct_V1 = lPriceLists.FillStruct_V1().TINVPRLSTStructColl(0),
            .TFileCopyStruct = New TFileCopyStruct With {.PartIdx = 1, .TotalParts = 2, .PartData = New Byte() {1, 2, 3}}}

        Dim lBack As New TINVPRLSTExt
        lBack.FillType_V1(lTransfer.TINVPRLSTStruct_V1)

        ' Filling a record back from the struct must match the original's serialized text.
        Assert.Equal(lPriceLists(0).Serialize(), lBack.Serialize())
        Assert.Equal(3, lTransfer.TFileCopyStruct.PartData.Length)
    End Sub

    <Fact>
    Public Sub EveryPriceCalculationStepHasItsText()
        Dim lFlow As New FlowDescription

        ' The flow has 24 steps, and each step must have a description.
        Assert.Equal(24, lFlow.InfoDictionary.Count)
        Assert.All(lFlow.InfoDictionary.Values, Sub(i) Assert.False(String.IsNullOrEmpty(i.InfoDescription)))
        ' The exchange rate step must also have help text.
        Assert.False(String.IsNullOrEmpty(lFlow.InfoDictionary(BINVPricingGroupInfoSLA.PriceCalculation.ExchangeRateUsed).InfoHelp))
    End Sub

End Class
