Imports NorvaTo.ENUMS
Imports NorvaTo.EXT
Imports NorvaTo.TYPES
Imports NorvaTo.TYPES.ADMINISTRATION
Imports NorvaTo.TYPES.PROPERTY
Imports Xunit

Public Class PropertyTests

    <Fact>
    Public Sub RecipeAndEtaItemsGoThroughTheirText()
        Dim lSteps As New TRecipeStepCollType
        lSteps.Deserialize("a|u|2.5;b|kg|1;")
        Assert.Equal(2.5D, lSteps(0).Amount)
        Assert.Equal("a|u|2.5;b|kg|1;", lSteps.Serialize())
        Assert.Equal("2 items", lSteps.Overview)
        Dim lEta As New TETAItemCollType
        lEta.Deserialize("3|20240506|0830;")
        Assert.Equal("06/05/2024 08:30", lEta(0).DateString & " " & lEta(0).TimeString)
        Assert.Equal("3|20240506|0830;", lEta.Serialize())
    End Sub

    <Fact>
    Public Sub RecipeStepsTellBindingsTheirCount()
        Dim lNames As New List(Of String)
        Dim lSteps As New TRecipeStepCollType
        AddHandler DirectCast(lSteps, ComponentModel.INotifyPropertyChanged).PropertyChanged, Sub(s, e) lNames.Add(e.PropertyName)
        lSteps.Add(New TRecipeStep)
        Assert.Contains("Count", lNames)
    End Sub

    <Fact>
    Public Sub DataTypeDescriptionsComeFromTheResources()
        Assert.Equal("_Boolean", EnumHelper.GetEnumDescription(TPRPPropertyDataTypeEnum.Boolean))
        Assert.Equal("NString", EnumHelper.GetEnumDescription(TPRPPropertyDataTypeEnum.NString))
        Assert.Equal("Selectable", EnumHelper.GetEnumDescription(Nothing, TPRPPropertyValueOptionStateEnum.Selectable))
    End Sub

End Class
