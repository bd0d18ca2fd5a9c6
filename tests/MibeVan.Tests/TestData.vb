Imports System.IO
Imports MibeVan.BASE
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A settings file and an empty data folder of the GLB domain for one test.</summary>
Friend Module TestData

    Friend Function NewFolder() As String
        Dim lFolder As String = Path.Combine(Path.GetTempPath(), "MibeVan.Tests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(lFolder)
        Return lFolder
    End Function

    ''' <summary>Writes the settings file, loads it, and creates the named empty tables in the data folder.</summary>
    Friend Function LoadSettings(ByVal pMode As String, ByVal pTables As String(), ParamArray pLines As String()) As String
        Dim lFolder As String = NewFolder()
        Dim lIni As String = Path.Combine(lFolder, "FenmeVio.ini")
        File.WriteAllLines(lIni, {"[GLB.MODE]" & pMode, "[GLB.COMPANYDATAPATH]" & lFolder}.Concat(pLines))
        BGLBSetting.GetSettings(lIni, "GLB")
        BGLBDomai.IsLoaded = False
        For Each lTable In pTables
            File.WriteAllBytes(Path.Combine(lFolder, lTable), {})
        Next
        Return lFolder
    End Function

End Module
