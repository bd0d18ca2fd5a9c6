Imports LyPAR_TYPES.ENUMS
Imports Xunit

Public Class EnumTests

    <Fact>
    Public Sub EnumDescriptionComesFromResources()
        ' The text comes from the resources, looked up by the enum member.
        Assert.Equal("Active", EnumHelper.GetEnumDescription(TPARStateEnum.ACT))
    End Sub

End Class
