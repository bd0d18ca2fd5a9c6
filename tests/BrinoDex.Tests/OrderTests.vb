Imports BrinoDex.EXT
Imports BrinoDex.STRUCT
Imports Xunit

Public Class OrderTests

    Private Shared Function NewOrder() As TORDORDERExt
        ' fldFlagSet1 starts at 256 Or 4 = 260, so the flag fact can see whether bits it doesn't
        ' touch survive.
        Return New TORDORDERExt With {.fldCategoryId = 3, .fldOrderId = 1001, .fldTag = "T1", .fldTag2 = "T2",
            .fldCreatedDt = New Date(2024, 5, 6, 7, 8, 9), .fldCustRELPointerCd = "C1", .fldCurrencyCd = "EUR", .fldFlagSet1 = 256 Or 4}
    End Function

    ' An order line's Clear makes an article record whose image list Mono can't load (no WPF); the
    ' lines here are made without running it, their text fields set by hand.
    Private Shared Function NewLine(Optional pLine As Integer = 0) As TORDORDEDExt
        Dim lLine = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TORDORDEDExt)), TORDORDEDExt)
        lLine.fldArticleName = "ART" & pLine : lLine.fldArticleDescription = "" : lLine.fldComment = "" : lLine.fldDummy100 = ""
        lLine.fldCategoryId = 3 : lLine.fldOrderId = 1001 : lLine.fldOrderLine = pLine
        ' TotalOrderLine later comes out as 3 × 10.5 = 31.5.
        lLine.fldQuantityOrdered = 3 : lLine.fldCalcPrice = 10.5D : lLine.fldFlagSet1 = 64
        Return lLine
    End Function

    <Fact>
    Public Sub OrderFlagsAreBitsOfTheFlagWordAndLeaveTheOthers()
        Dim lOrder As TORDORDERExt = NewOrder()

        ' Setting both flags adds bits 1 and 2 to 260, giving 263. Clearing IsStockOrder and
        ' IsPrePayment then takes away 1 and 4, which leaves 258 with IsPublished still on.
        lOrder.IsStockOrder = True
        lOrder.IsPublished = True
        Assert.Equal(CShort(256 Or 4 Or 2 Or 1), lOrder.fldFlagSet1)
        lOrder.IsStockOrder = False
        lOrder.IsPrePayment = False

        Assert.Equal(CShort(256 Or 2), lOrder.fldFlagSet1)
        Assert.True(lOrder.IsPublished)
        ' Neither flag reads as set from 258.
        Assert.False(lOrder.IsSpecialPurchaseHandling Or lOrder.PriceCalcBasedOnSupplier)
    End Sub

    <Fact>
    Public Sub OrderWithLinesGoesThroughTextAndStructsAndBack()
        Dim lOrder As TORDORDERExt = NewOrder()

        Dim lLines As New TORDORDEDCollStruct With {.TORDORDEDStructColl = {NewLine(1).FillStruct(), NewLine(2).FillStruct()}}

        ' There are three round trips: the order through text, the order through its V1 struct,
        ' and a line through its struct and then its text. Each result is compared by its
        ' serialized text.
        Dim lText As TORDORDERExt = New TORDORDERExt().Deserialize(lOrder.Serialize())
        Dim lStruct As New TORDORDERExt
        lStruct.FillType_V1(lOrder.FillStruct_V1())
        Dim lLine As TORDORDEDExt = NewLine()
        lLine.FillType(lLines.TORDORDEDStructColl(1))
        Dim lLineText As TORDORDEDExt = NewLine()
        lLineText.Deserialize(lLine.Serialize())

        Assert.Equal(lOrder.Serialize(), lText.Serialize())
        Assert.Equal(lOrder.Serialize(), lStruct.Serialize())
        Assert.Equal(NewLine(2).Serialize(), lLineText.Serialize())
        ' 3 ordered at 10.5 gives 31.5.
        Assert.Equal(31.5D, lLineText.TotalOrderLine)
    End Sub

End Class
