Imports System.IO
Imports MibeVan.BASE
Imports Xunit

Public Class SettingsTests

    <Fact>
    Public Sub SettingsFileIsReadAndPathsExpanded()
        ' The mode is given in lower case and read back in upper case.
        LoadSettings("company", {}, "[GLB.INSTALLPATH]/OPT/WIUSE", "[GLB.LOGWARNING]True")
        Assert.Equal("COMPANY", BGLBSetting.Mode)
        Assert.True(BGLBSetting.LogWarning)
        ' [@INSTALL.PATH] expands to the INSTALLPATH value from the file.
        Assert.Equal("/OPT/WIUSE/data", BGLBSetting.Parse("[@INSTALL.PATH]/data"))
        ' ParseVariable replaces the named token inside the given text with the given value.
        Assert.Equal("v2.1", BGLBSetting.ParseVariable("v[$DOMAIN.VERSION]", "[$DOMAIN.VERSION]", "2.1"))
    End Sub

    <Fact>
    Public Sub SettingIsEditedInTheFile()
        Dim lIni As String = Path.Combine(LoadSettings("COMPANY", {}, "[GLB.LANGUAGECD]en"), "FenmeVio.ini")
        ' SetSetting returns 0 once the file is rewritten, and GetSetting then reads the new value
        ' from the file.
        Assert.Equal(0, BGLBSetting.SetSetting(lIni, "GLB", "LanguageCd", "de"))
        Assert.Equal("de", BGLBSetting.GetSetting(lIni, "GLB", "LanguageCd"))

        ' A read that stops on a bad boolean value leaves the file free to edit.
        lIni = Path.Combine(LoadSettings("COMPANY", {}, "[GLB.LOGDEBUG]"), "FenmeVio.ini")
        ' The LogDebug line has no value. Writing to the file afterwards must still return 0.
        Assert.Equal(0, BGLBSetting.SetSetting(lIni, "GLB", "LogDebug", "True"))
    End Sub

End Class
