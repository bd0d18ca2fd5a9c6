Imports System.ComponentModel
Imports NorriNix.EXT
Imports Xunit

Public Class InvoiceTests

    <Fact>
    Public Sub HeaderAndLinesGoThroughTextCloneAndStruct()
        ' A header and two lines go through deep clone, struct, text and byte array forms.
        ' Property change notices and the credit note Thrift fill are checked as well.
        Dim lHeader As New TINVInvhdExt With {.fldInvoiceId = 12, .fldInvoiceNr = "F-12", .fldTotalExclVat = 100.5D,
            .fldInvoiceDate = New Date(2024, 3, 1, 10, 0, 0), .fldTBL_CURCD00 = "EUR"}
        Dim lLines As New TINVInvdtCollExt
        lLines.Add(New TINVInvdtExt With {.fldInvoiceId = 12, .fldLineId = 1, .fldARTDescription = "A1", .fldQuant = 2D})
        lLines.Add(New TINVInvdtExt With {.fldInvoiceId = 12, .fldLineId = 2, .fldARTDescription = "B2", .fldQuant = 3D})

        Dim lHeaderBack As New TINVInvhdExt
        ' The header goes through DeepClone, then FillStruct, then FillType, so all three must
        ' agree on every field.
        lHeaderBack.FillType(lHeader.DeepClone().FillStruct())
        Dim lLinesBack As TINVInvdtCollExt = New TINVInvdtCollExt().Deserialize(lLines.Serialize())
        Dim lLineBack As New TINVInvdtExt
        ' The second line takes the same path after the collection's text round trip.
        lLineBack.FillType(lLinesBack(1).DeepClone().FillStruct())
        Dim lObsLines As New TINVInvdtCollObsExt From {lLines(0)}
        ' ShallowClone of the observable collection gives a new collection. Adding to it leaves
        ' the original at one line.
        Dim lObsClone As ObjectModel.ObservableCollection(Of TINVInvdtExt) = lObsLines.ShallowClone()
        lObsClone.Add(lLines(1))

        ' The rebuilt header is serialized and read once more, so the text form must also accept
        ' what the struct path produced.
        Assert.Equal(lHeader.Serialize(), New TINVInvhdExt().Deserialize(lHeaderBack.Serialize()).Serialize())
        Assert.Equal(2, lLinesBack.Count)
        Assert.Equal(lLines(1).Serialize(), lLineBack.Serialize())
        Assert.Empty(New TINVInvdtCollObsExt().Deserialize(New TINVInvdtCollObsExt().Serialize()))
        ' A description left as Nothing reads back as an empty string.
        Assert.Equal("", New TINVInvdtExt().Deserialize((New TINVInvdtExt With {.fldARTDescription = Nothing}).Serialize()).fldARTDescription)
        Assert.Equal(1, lObsLines.Count)
        Assert.Equal(2, lObsClone.Count)
    End Sub

    <Fact>
    Public Sub HeaderSurvivesTheByteArray()
        Dim lHeader As New TINVINVHD2Ext With {.fldInvoiceId = 7, .fldInvoiceNr = "F-7", .fldTotalVat = 21D}
        Dim lHeaders As New TINVINVHD2CollExt From {lHeader}

        ' ToByteArray and FromByteArray must round-trip both a single header and a collection.
        Assert.Equal(lHeader.Serialize(), New TINVINVHD2Ext().FromByteArray(lHeader.ToByteArray()).Serialize())
        Assert.Equal(lHeaders.Serialize(), New TINVINVHD2CollExt().FromByteArray(lHeaders.ToByteArray()).Serialize())
    End Sub

    <Fact>
    Public Sub LineChangeNoticesNameExistingProperties()
        Dim lNames As New List(Of String)
        Dim lLine As New TINVInvdtExt
        ' The handler records every property name raised by PropertyChanged while the quantity is
        ' set.
        AddHandler lLine.PropertyChanged, Sub(s As Object, e As PropertyChangedEventArgs) lNames.Add(e.PropertyName)

        lLine.fldQuant = 2D

        ' Each raised name must be a real property of the line type. Assert.All also passes when
        ' no name was raised.
        Assert.All(lNames, Sub(n) Assert.True(GetType(TINVInvdtExt).GetProperty(n) IsNot Nothing, n))
    End Sub

    <Fact>
    Public Sub CreditNoteLinkFillsTheStructTheCallerHandsIn()
        Dim lLink As New TINVCNLNKExt With {.fldCreditnoteId = 3, .fldInvoiceId = 12, .fldLineId = 2, .fldNewCreditNoteId = 4}
        ' The struct is passed as Object, and FillStructThrift fills the instance it is handed.
        Dim lStruct As Object = New NorriNix.STRUCT.TINVCNLNKStruct

        lLink.FillStructThrift(lStruct)
        Dim lBack As New TINVCNLNKExt
        lBack.FillTypeThrift(lStruct)

        Assert.Equal(lLink.Serialize(), lBack.Serialize())
    End Sub

End Class
