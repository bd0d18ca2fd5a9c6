Imports LyPAR_TYPES.ENUMS
Imports LyPAR_TYPES.TYPES.ADMINISTRATION
Imports LyPAR_TYPES.TYPES.PARAMETER
Imports Xunit

Public Class RegistryTests

    <Fact>
    Public Sub RegisteredParameterIsFoundByKeyAndOnceInItsGroup()
        Dim lRegistry As New TPARParameterDescriptionType
        Dim lDomain As Guid = Guid.NewGuid()
        Dim lInfo As New TPARParameterInfoType With {.flxDomainUid = lDomain, .flxGroupId = 3, .flxParameterId = 7,
            .flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox}
        ' The option is added with its display type left at the default, to see what registration
        ' does to it.
        lInfo.flxTPARParameterOptionCollObs.Add(New TPARParameterOptionType)

        ' ReturnCode is 0 for a new domain, group and parameter triple and -1 for a repeat. The
        ' repeat does not replace the first info.
        Assert.Equal(0S, lRegistry.AddPParameterInfo(lDomain, 3, 7, lInfo).ReturnCode)
        Assert.Equal(-1S, lRegistry.AddPParameterInfo(lDomain, 3, 7, New TPARParameterInfoType).ReturnCode)

        Assert.Same(lInfo, lRegistry.GetInfo(lDomain, 3, 7))
        ' The group dictionary key is the domain Guid as text, a bar and the group id, ending in
        ' "|3" here. The rejected duplicate must not add a second member to the group.
        Assert.Same(lInfo, Assert.Single(lRegistry.ParameterGroupHandlerDict(lDomain.ToString() & "|3")))
        ' The parameter is registered with the TextBox display type, and afterwards its option
        ' reports String.
        Assert.Equal(TPARDisplayDataTypeEnum.String, lInfo.flxTPARParameterOptionCollObs(0).flxDisplayDataType)
    End Sub

End Class
