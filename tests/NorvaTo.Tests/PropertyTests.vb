Imports NorvaTo.ENUMS
Imports NorvaTo.EXT
Imports NorvaTo.TYPES
Imports NorvaTo.TYPES.ADMINISTRATION
Imports NorvaTo.TYPES.PROPERTY
Imports Xunit

Public Class PropertyTests

    ''' <summary>
    ''' Exercises the catalogue with one registered property: adding it, looking it up two ways,
    ''' assigning a value and seeing it through the group filter.
    ''' </summary>
    <Fact>
    Public Sub CatalogueFindsRegisteredPropertiesByKeyAndGroup()
        Dim lCatalogue As New TPRPPropertyDescriptionType
        Dim lInfo As New TPRPPropertyInfoType With {.KeyUid = "{A}", .DomainShortCode = "ART", .GroupId = 20000, .Id = 20005, .DataType = TPRPPropertyDataTypeEnum.Int64}
        ' A first add is expected to return 0, and a second add under the same key "{A}" to return
        ' -1. The two Assert.Same checks below then confirm the first entry was kept rather than
        ' replaced by the empty one.
        Assert.Equal(0S, lCatalogue.AddPPropertyInfo(lInfo.KeyUid, lInfo))
        Assert.Equal(-1S, lCatalogue.AddPPropertyInfo(lInfo.KeyUid, New TPRPPropertyInfoType))
        Assert.Same(lInfo, lCatalogue.GetInfo("{A}"))
        Assert.Same(lInfo, lCatalogue.GetInfoByGroupIdAndPropertyId("ART", 20000, 20005))
        ' Assigning to "{B}", a key never registered, is expected to return -1. The assignment to
        ' "{A}" is not checked by its return value but through the filtered view.
        Assert.Equal(-1S, lCatalogue.AssignedParameter("{B}", "x"))
        lCatalogue.AssignedParameter("{A}", "7")
        ' The filter is set to the registered property's own group, 20000, so "{A}" is expected in
        ' the filtered dictionary holding the text "7".
        lCatalogue.FilterGroupId = 20000
        Assert.Equal("7", lCatalogue.PropertyFilteredDict("{A}").Value)
    End Sub

    <Fact>
    Public Sub ValueOfEachDataTypeIsStoredAndReadBack()
        ' Keys are data type names as text, and each value has the CLR type expected back
        ' unchanged from ValueObject. For example, 1099511627776L is 2^40, which is beyond any
        ' Int32.
        Dim lSamples As New Dictionary(Of String, Object) From {
            {"Boolean", True}, {"ByteArray", New Byte() {1, 2, 3}}, {"Coordinate", 51.25D}, {"DateCust", #5/6/2024#},
            {"DateTime", #5/6/2024 7:08:09 AM#}, {"Integer", 42}, {"LNString", "wide ü"}, {"Long", 1099511627776L},
            {"LString", "l"}, {"MLNString", "ml ü"}, {"MLString", "ml"}, {"MNString", "mn ü"}, {"MString", "m"},
            {"NString", "n ü"}, {"PointerART", "A-1"}, {"Short", 7S}, {"String", "s"}, {"Decimal", 2.5D},
            {"VOList", "a;b"}, {"Email", "a@b.c"}, {"Enum", "E1"}, {"Recipe", "a|u|2.5;"}, {"Password", "secret"},
            {"R_ShortData", 7S}, {"R_DataPath", "p"}, {"R_Decimal", 2.5D}}
        For Each lSample In lSamples
            ' Each sample gets a fresh value object, so nothing stored for one data type can carry
            ' over into the next check.
            Dim lValue As New TPRPPrpvaExt With {.fldPRPPR_ID = 12, .fldPointerId = 7, .fldPointerTable = "T", .fldPointerCd = "C", .DataType = lSample.Key}
            lValue.ValueObject = lSample.Value
            Assert.Equal(lSample.Value, lValue.ValueObject)
        Next
        ' The loop already checks that a Password reads back as "secret". Here its stored bytes in
        ' fldLongValue, read as ASCII, must not contain that plain text.
        Dim lPassword As New TPRPPrpvaExt With {.fldPRPPR_ID = 12, .fldPointerId = 7, .DataType = "Password"}
        lPassword.ValueObject = "secret"
        Assert.DoesNotContain("secret", System.Text.Encoding.ASCII.GetString(lPassword.fldLongValue))
    End Sub

    <Fact>
    Public Sub CatalogueDefaultIsWrittenAndReadBackForEachKind()
        ' Covers a decimal, a 64-bit integer and a wide string with a non-ASCII character for the
        ' default value round trip.
        Dim lDefaults As New Dictionary(Of TPRPPropertyDataTypeEnum, Object) From {
            {TPRPPropertyDataTypeEnum.R_Decimal, 2.5D}, {TPRPPropertyDataTypeEnum.Int64, 5L}, {TPRPPropertyDataTypeEnum.wideString, "ü"}}
        For Each lDefault In lDefaults
            Dim lInfo As New TPRPPropertyInfoType With {.DataType = lDefault.Key}
            lInfo.DefaultValueObject = lDefault.Value
            Assert.Equal(lDefault.Value, lInfo.DefaultValueObject)
        Next
    End Sub

    <Fact>
    Public Sub RecipeAndEtaItemsGoThroughTheirText()
        Dim lSteps As New TRecipeStepCollType
        ' The text holds items ended by ";", with fields split by "|". It is expected to give two
        ' steps, the first with Amount 2.5, to serialize back to the same text, and to give the
        ' overview "2 items".
        lSteps.Deserialize("a|u|2.5;b|kg|1;")
        Assert.Equal(2.5D, lSteps(0).Amount)
        Assert.Equal("a|u|2.5;b|kg|1;", lSteps.Serialize())
        Assert.Equal("2 items", lSteps.Overview)
        Dim lEta As New TETAItemCollType
        ' The fields are 3, a date written as 20240506 and a time as 0830. They are expected to
        ' display day first, as "06/05/2024 08:30".
        lEta.Deserialize("3|20240506|0830;")
        Assert.Equal("06/05/2024 08:30", lEta(0).DateString & " " & lEta(0).TimeString)
        Assert.Equal("3|20240506|0830;", lEta.Serialize())
        Assert.Empty(New TPRPPrpihCollExt().Deserialize(New TPRPPrpihCollExt().Serialize()))
        Assert.Empty(New TPRPPrpprCollObsExt().Deserialize(New TPRPPrpprCollObsExt().Serialize()))
    End Sub

    <Fact>
    Public Sub RecipeStepsTellBindingsTheirCount()
        Dim lNames As New List(Of String)
        Dim lSteps As New TRecipeStepCollType
        ' The collection is cast to INotifyPropertyChanged to subscribe. Adding one step must
        ' raise a change named "Count" so bound views can refresh.
        AddHandler DirectCast(lSteps, ComponentModel.INotifyPropertyChanged).PropertyChanged, Sub(s, e) lNames.Add(e.PropertyName)
        lSteps.Add(New TRecipeStep)
        Assert.Contains("Count", lNames)
    End Sub

    <Fact>
    Public Sub PropertyInfoTellsBindingsOfItsGroup()
        Dim lNames As New List(Of String)
        Dim lInfo As New TPRPPropertyInfoType
        AddHandler lInfo.PropertyChanged, Sub(s, e) lNames.Add(e.PropertyName)
        lInfo.GroupId = 20000
        ' The array comparison needs exactly one notification, "GroupId"; any further raised name
        ' would fail it.
        Assert.Equal({"GroupId"}, lNames)
    End Sub

    <Fact>
    Public Sub DataTypeDescriptionsComeFromTheResources()
        Assert.Equal("_Boolean", EnumHelper.GetEnumDescription(TPRPPropertyDataTypeEnum.Boolean))
        Assert.Equal("NString", EnumHelper.GetEnumDescription(TPRPPropertyDataTypeEnum.NString))
        Assert.Equal("Selectable", EnumHelper.GetEnumDescription(Nothing, TPRPPropertyValueOptionStateEnum.Selectable))
    End Sub

    <Fact>
    Public Sub ClonesKeepTheirFlags()
        Dim lProperty As New TPRPPrpprExt With {.IsHidden = True}
        Assert.True(lProperty.DeepClone().IsHidden)
        Dim lGroup As New TPRPPrpgrExt With {.IsTemplate = True, .CanAssign = True}
        Assert.True(lGroup.DeepClone().IsTemplate)
        Assert.True(lGroup.DeepClone().CanAssign)
        Dim lGroups As New TPRPPrpgrCollExt
        ' ShallowClone must give a separate collection, since adding to it has to leave lGroups
        ' empty.
        lGroups.ShallowClone().Add(lGroup)
        Assert.Empty(lGroups)
    End Sub

    <Fact>
    Public Sub DeepClonesOwnTheirBytes()
        Dim lProperty As New TPRPPrpprExt With {.fldDefaultValue = New Byte() {1}}
        lProperty.TPRPPrpva.DataType = "ByteArray"
        lProperty.TPRPPrpva.ValueObject = New Byte() {1}
        Dim lClone = lProperty.DeepClone()
        ' Both byte arrays are changed to 9 in the clone only. The original must still read {1},
        ' so the clone may not share either array.
        lClone.fldDefaultValue(0) = 9
        lClone.TPRPPrpva.fldLongValue(0) = 9
        Assert.Equal(New Byte() {1}, lProperty.fldDefaultValue)
        Assert.Equal(New Byte() {1}, lProperty.TPRPPrpva.ValueObject)
    End Sub

    <Fact>
    Public Sub ThriftFillWritesIntoTheStructTheCallerHandsIn()
        Dim lGroup As New TPRPPrpgrExt With {.fldId = 20000, .fldName = "G", .fldDescription = "d", .fldStateCd = "A", .fldFlagset1 = 3, .fldDummy_198 = ""}
        ' The struct is held in an Object variable that both calls use. The round trip passes only
        ' if FillStructThrift fills the instance it is handed.
        Dim lStruct As Object = New NorvaTo.STRUCT.TPRPPRPGRStruct

        lGroup.FillStructThrift(lStruct)
        Dim lBack As New TPRPPrpgrExt
        lBack.FillTypeThrift(lStruct)

        Assert.Equal(lGroup.Serialize(), lBack.Serialize())
        lBack.FillType(New NorvaTo.STRUCT.TPRPPRPGRStruct With {.fldId = 1, .fldName = "N"})
        ' The group carried "G", "d", "A" and flagset 3 from the round trip. After FillType with
        ' only id 1 and name "N", the unset text fields serialize empty and the number as 0, each
        ' field followed by "|@|".
        Assert.Equal("1|@|N|@||@||@|0|@|", lBack.Serialize())
    End Sub

End Class
