Imports MibeVan.BASE
Imports WellaVan
Imports Xunit

Public Class LogTests

    <Fact>
    Public Sub WarningIsWrittenUnderItsOwnSwitchAndReadBack()
        ' Only the warning switch is on, so only a warning is expected to be written.
        LoadSettings("COMPANY", {"GLBLog.lxd"}, "[GLB.LOGWARNING]True", "[GLB.LOGDEBUG]False", "[GLB.LOGINFORMATION]False")
        Dim lException As GLBExceptionBase = Nothing
        Assert.Equal(0, BGLBLog.LogWarning(DomainInfo.DomainUid, 4, "disk almost full", "2.3", lException))

        Dim lEntry As GLBLog = Nothing
        ' The log table starts empty, so the warning just written is entry 1.
        Assert.Equal(0, BGLBLog.GetGLBLog(1, lEntry, lException))
        Assert.Equal("WARNING", lEntry.fldLogTypeCd)
        Assert.Equal("disk almost full", lEntry.fldLogMessage)
        Assert.Equal("2.3", lEntry.fldLogPosition)
    End Sub

End Class
