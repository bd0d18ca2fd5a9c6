Imports LyPAR_TYPES.EXT
Imports LyPAR_TYPES.STRUCT
Imports Xunit

Public Class RecordTests

    <Fact>
    Public Sub ParameterRecordSurvivesTextAndStruct()
        Dim lRecord As New TPARPARPAExt With {.fldDomainUid = Guid.NewGuid(), .fldParameterId = 4, .fldVariableName = "V",
            .fldName = "N", .fldDescription = "D", .fldDataType = 15, .fldDisplayDataType = 8, .fldFlagset1 = 1,
            .fldGroupId = 2, .fldSequence = 3, .fldStateCd = 1, .fldDummy200 = "X", .fldDefaultValue = {1, 2, 3}}

        ' Comparing the serialized text covers every serialized field at once, including the byte
        ' array default value.
        Dim lBack As TPARPARPAExt = New TPARPARPAExt().Deserialize(lRecord.Serialize())
        Assert.Equal(lRecord.Serialize(), lBack.Serialize())

        lBack = New TPARPARPAExt
        lBack.FillType(lRecord.FillStruct())
        Assert.Equal(lRecord.Serialize(), lBack.Serialize())
        ' The byte array must come back element for element through the struct, not only through
        ' the text.
        Assert.Equal(lRecord.fldDefaultValue, lBack.fldDefaultValue)

        ' The struct carries the state and the data type as strings. An empty string is read as 0
        ' instead of failing the conversion.
        lBack.FillType(New TPARPARPAStruct With {.fldStateCd = "", .fldDataType = ""})
        Assert.Equal(0S, lBack.fldStateCd)
        ' A name left as Nothing is written so that it reads back as an empty string.
        Assert.Equal("", New TPARPARPAExt().Deserialize((New TPARPARPAExt With {.fldName = Nothing}).Serialize()).fldName)

        Assert.Empty(New TPARPARGRCollExt().Deserialize(New TPARPARGRCollExt().Serialize()))

        Dim lValue As New TPARPARVAExt With {.fldValue = {1, 2, 3}}
        Dim lCopy As TPARPARVAExt = lValue.DeepClone()
        ' DeepClone copies the byte array itself, so changing the copy leaves the original holding
        ' 1, 2, 3.
        lCopy.fldValue(0) = 9
        Assert.Equal(New Byte() {1, 2, 3}, lValue.fldValue)
    End Sub

End Class
