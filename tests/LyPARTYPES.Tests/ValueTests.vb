Imports LyPAR_TYPES.EXT
Imports LyPAR_TYPES.TYPES.ADMINISTRATION
Imports MibeVan.COMMON.GLBConvert
Imports Xunit

Public Class ValueTests

    <Fact>
    Public Sub TypedValuesComeBackThroughGLBConvert()
        Dim lInfo As New TPARParameterInfoType With {.flxDomainUid = Guid.NewGuid(), .flxGroupId = 5, .flxParameterId = 9}
        Dim lDate As New Date(2024, 2, 29, 13, 45, 10)

        ' The object properties convert through the current flxDataType, so the type must be set
        ' before each value is assigned or read.
        lInfo.flxDataType = ConversionType.cString : lInfo.flxValueObject = "text"
        Assert.Equal("text", lInfo.flxValueObject)
        lInfo.flxDataType = ConversionType.cDecimal : lInfo.flxValueObject = 12.75D
        Assert.Equal(12.75D, lInfo.flxValueObject)
        lInfo.flxDataType = ConversionType.cDateTime : lInfo.flxDefaultValueObject = lDate
        Assert.Equal(lDate, lInfo.flxDefaultValueObject)

        ' With NullableBinary, the values read back as the text they were set to.
        lInfo.flxDataType = ConversionType.NullableBinary
        lInfo.flxValueObject = "secret1" : lInfo.flxDefaultValueObject = "secret2"
        Assert.Equal("secret1", lInfo.flxValueObject)
        Assert.Equal("secret2", lInfo.flxDefaultValueObject)
        ' The raw default bytes must not contain the text itself, so it is stored in another form.
        Assert.DoesNotContain("secret", Text.Encoding.ASCII.GetString(lInfo.flxDefaultValue))

        ' The value record offers the same typed access: a boolean set through the object property
        ' comes back as a boolean.
        Dim lValue As New TPARPARVAExt With {.flxDataType = ConversionType.cBoolean}
        lValue.flxValueObject = True
        Assert.Equal(True, lValue.flxValueObject)
    End Sub

End Class
