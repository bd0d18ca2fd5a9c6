Imports BrinoDex.EXT
Imports Xunit

Public Class PurchaseTests

    Private Shared Function NewLine(pId As Long, pBrand As String) As TORDPURCHExt
        ' Each line orders 12 at a net price of 2.5, which TotalCost turns into 30.
        Return New TORDPURCHExt With {.fldBrand = pBrand, .fldPurchOrderId = pId, .fldPurchOrderLine = 1,
            .fldQuantityOrdered = 12D, .fldNetPrice = 2.5D, .fldETA = New Date(2024, 3, 1), .fldFlagSet1 = 5}
    End Function

    <Fact>
    Public Sub PurchaseLinesGoThroughTextAndBytesAndBack()
        Dim lColl As New TORDPURCHCollExt
        lColl.Add(NewLine(10, "GAU"))
        lColl.Add(NewLine(11, "ABC"))

        Dim lText As TORDPURCHCollExt = New TORDPURCHCollExt().Deserialize(lColl.Serialize())
        ' The byte-array form is a second round trip, next to the text one.
        Dim lBytes As TORDPURCHCollExt = New TORDPURCHCollExt().FromByteArray(lColl.ToByteArray())

        Assert.Equal(lColl(1).Serialize(), lText(1).Serialize())
        Assert.Equal(2, lBytes.Count)
        ' The byte form keeps the order of the lines: index 1 is the second line added, brand
        ' "ABC".
        Assert.Equal("ABC", lBytes(1).fldBrand)
        Assert.Equal(30D, lBytes(0).TotalCost)

        ' An empty list's text reads back as an empty list, and a line with no brand is written.
        Assert.Empty(New TORDPURCHCollExt().Deserialize(New TORDPURCHCollExt().Serialize()))
        ' A brand of Nothing reads back as an empty string.
        Assert.Equal("", New TORDPURCHExt().Deserialize(NewLine(12, Nothing).Serialize()).fldBrand)

        ' A shallow copy shares the lines but not the list.
        Dim lShallow As Collections.ObjectModel.Collection(Of TORDPURCHExt) = lColl.ShallowClone()
        lShallow.Add(NewLine(12, "XYZ"))
        Assert.Equal(2, lColl.Count)
        Assert.Same(lColl(0), lShallow(0))
    End Sub

    <Fact>
    Public Sub ClearLeavesNoValueOfTheFormerLine()
        Dim lLine As TORDPURCHExt = NewLine(10, "GAU")
        ' TransferToSupplierName isn't set by NewLine, so this fact shows that Clear resets it as
        ' well.
        lLine.TransferToSupplierName = "Supplier A"

        lLine.Clear()

        Assert.Equal(String.Empty, lLine.TransferToSupplierName)
    End Sub

    <Fact>
    Public Sub StatusTextComesFromTheResources()
        Dim lLine As TORDPURCHExt = NewLine(10, "GAU")

        ' State 2 must give the Sent_to_Supplier resource text. The NotNull check first keeps the
        ' equality from passing on two Nothings.
        lLine.fldState = 2
        Assert.NotNull(BrinoDex.My.Resources.Sent_to_Supplier)
        Assert.Equal(BrinoDex.My.Resources.Sent_to_Supplier, lLine.Status)
    End Sub

End Class
