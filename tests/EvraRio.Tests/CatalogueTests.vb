Imports EvraRio.ENUMS
Imports EvraRio.TYPES
Imports Xunit

''' <summary>
''' Each catalogue fills itself in its constructor, so a freshly created instance is enough. Every
''' lookup then goes by the code constants that callers use.
''' </summary>
Public Class CatalogueTests

    <Fact>
    Public Sub PropertyCatalogueFindsItsEntries()
        Dim lCatalogue As New TRELPropertyDescriptionType
        ' The property catalogue is expected to hold exactly 190 entries. Adding or removing a
        ' property definition changes this count and breaks the test.
        Assert.Equal(190, lCatalogue.PropertyHandlerDict.Count)
        Dim lInfo = lCatalogue.PropertyHandlerDict(TCDProperty.PL.REL.GEOGRAPHIC.cDistributedBrands)
        Assert.Equal(CLng(PRP.REL.PRPPR.GEOGRAPHIC.DistributedBrands), lInfo.Id)
        Assert.Equal("REL|GEOGRAPHIC|DistributedBrands", lInfo.Key)
    End Sub

    <Fact>
    Public Sub ParameterAndSecurityCataloguesFindTheirEntries()
        ' The parameter lookup takes the domain Guid, the group and the parameter. The same
        ' parameter id under another domain or group would be a different entry.
        Dim lInfo = New TRELParameterDescription2Type().GetInfo(New Guid(DomainInfo.DomainUid), PAR.REL.PARPARGR.Documents, PAR.REL.PARPA.DOCUMENTS.CommunicationPath)
        Assert.Equal("Communication path", lInfo.flxName)
        Assert.Equal("pREL_DISABLEMAP", New TRELParameterDescriptionType().GetInfo(TCDRELParameter.PL.MNMRelation.cREL_DISABLEMAP).ParameterCd)
        Assert.Equal(CLng(TCDRELSecurity.PL.MNMRelation.Rightid.HasCanOpenRght),
                     New TRELSecurityDescriptionType().GetInfo(TCDRELSecurity.PL.MNMRelation.CanOpen).RightId)
    End Sub

End Class
