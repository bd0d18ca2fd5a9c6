Imports LyMNM_TYPES.TYPES
Imports Xunit

Public Class CatalogueTests

    <Fact>
    Public Sub ModuleCatalogueFindsItsEntries()
        Dim lCatalogue As New MNMParameterDescriptionType
        Dim lInfo As New MNMParameterInfoType With {.ParameterCd = "P1", .KeyUid = "{K1}"}

        ' AddParameterInfo returns 0 for a new key and -1 for a key already held. After a -1 the
        ' first entry stays in place, as the Same check below shows.
        Assert.Equal(0S, lCatalogue.AddParameterInfo(lInfo.KeyUid, lInfo))
        Assert.Equal(-1S, lCatalogue.AddParameterInfo(lInfo.KeyUid, New MNMParameterInfoType))

        Assert.Same(lInfo, lCatalogue.GetInfo("{K1}"))
        ' An unknown key gives an empty info object rather than Nothing, so reading ParameterCd
        ' does not throw.
        Assert.Equal(String.Empty, lCatalogue.GetInfo("{K2}").ParameterCd)
    End Sub

End Class
