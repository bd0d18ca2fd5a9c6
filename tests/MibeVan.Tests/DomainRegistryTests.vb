Imports System.IO
Imports MibeVan.BASE
Imports WellaVan
Imports Xunit

Public Class DomainRegistryTests

    ''' <summary>
    ''' The uid is upper case in braces. Later lookups pass it in lower case, so matching must
    ''' ignore case.
    ''' </summary>
    Private Const cUid As String = "{6F1C2B9A-1D2E-4F30-8A41-5B6C7D8E9F01}"

    <Fact>
    Public Sub ModuleWrittenIsFoundByIdUidShortNameDllAndType()
        ' Company mode with an empty module table file in the fresh data folder, and IsLoaded is
        ' reset so the registry reads again.
        LoadSettings("COMPANY", {"GLBDomai.lxd"})
        Dim lException As GLBExceptionBase = Nothing
        Dim lModule As New GLBDomai With {.fldDomainId = 7, .fldDomainUid = cUid, .fldDomainShort = "ART",
            .fldDomainDllBusiness = "BriteVex", .fldDomainTypeCd = "M", .fldDomainVersion = "1.0.0.0"}
        ' SetGLBDomai returns 0 on success. The record is then found by each key below.
        Assert.Equal(0, BGLBDomai.SetGLBDomai(cUid, lModule, lException))

        Dim lFound As GLBDomai = Nothing
        ' The L suffix picks the lookup by numeric id rather than the one by uid text.
        Assert.Equal(0, BGLBDomai.GetGLBDomai(7L, lFound, lException))
        Assert.Equal(cUid, lFound.fldDomainUid)
        lFound = Nothing
        Assert.Equal(0, BGLBDomai.GetGLBDomai(cUid.ToLower, lFound, lException))
        Assert.Equal(7, lFound.fldDomainId)
        lFound = Nothing
        Assert.Equal(0, BGLBDomai.GetGLBDomaiDomainShort("ART", lFound, lException))
        Assert.Equal(cUid, lFound.fldDomainUid)
        ' This lookup starts from a new record instead of Nothing.
        lFound = New GLBDomai
        Assert.Equal(0, BGLBDomai.GetGLBDomaiByDll("BriteVex", lFound, lException))
        Assert.Equal(cUid, lFound.fldDomainUid)
        Dim lColl As New GLBDomaiColl
        ' Only the one module of type "M" was written, so the collection must hold a single entry.
        Assert.Equal(0, BGLBDomai.GetGLBDomaiCollByDomainType("M", lColl, lException))
        Assert.Single(lColl)
        Dim lExists As Boolean
        Assert.Equal(0, BGLBDomai.DoesDomainExist(cUid.ToLower, lExists, lException))
        Assert.True(lExists)
        ' The empty Guid in braced form is not registered. The call still returns 0 and reports
        ' false.
        Assert.Equal(0, BGLBDomai.DoesDomainExist(Guid.Empty.ToString("B"), lExists, lException))
        Assert.False(lExists)
    End Sub

    <Fact>
    Public Sub NewVersionIsWrittenAndReloaded()
        LoadSettings("COMPANY", {"GLBDomai.lxd"})
        Dim lException As GLBExceptionBase = Nothing
        BGLBDomai.SetGLBDomai(cUid, New GLBDomai With {.fldDomainId = 3, .fldDomainUid = cUid, .fldDomainVersion = "1.0.0.0"}, lException)
        Assert.Equal(0, BGLBDomai.UpdateDomainVersion(New Guid(cUid), New Version(2, 1, 0, 5), GLBDomainInfo.GetClientId, lException))
        Dim lFound As GLBDomai = Nothing
        BGLBDomai.GetGLBDomai(3L, lFound, lException)
        Assert.Equal("2.1.0.5", lFound.fldDomainVersion)
    End Sub

    <Fact>
    Public Sub MachineModeReadsTheModulesFromDomainsXml()
        ' Machine mode with no tables: the modules come from Domains.xml in the Data folder under
        ' the application path.
        LoadSettings("MACHINE", {}, "[GLB.INSTALLPATH]/OPT/WIUSE")
        Dim lData As String = Path.Combine(BGLBSetting.Parse("[@APPLICATION.PATH]"), "Data")
        Directory.CreateDirectory(lData)
        ' The data path uses the [@INSTALL.PATH] placeholder, which must expand to the INSTALLPATH
        ' setting, giving "/OPT/WIUSE/ART".
        File.WriteAllText(Path.Combine(lData, "Domains.xml"), "<domains><domain><domainid>5</domainid><domainuid>" & cUid &
            "</domainuid><domainpathdata>[@INSTALL.PATH]/ART</domainpathdata><domaindllbusiness>BriteVex</domaindllbusiness></domain></domains>")
        Dim lFound As New GLBDomai
        ' Nothing is passed for the exception argument, and the lookup must still return 0.
        Assert.Equal(0, BGLBDomai.GetGLBDomaiByDll("BriteVex", lFound, Nothing))
        Assert.Equal("/OPT/WIUSE/ART", lFound.fldDomainPathData)
    End Sub

End Class
