Imports System.IO
Imports MibeVan.BASE
Imports MibeVan.CORE
Imports WellaVan
Imports Xunit

Public Class ResolverTests

    <Fact>
    Public Sub AssemblyIsLoadedFromTheProgramPathOfItsModule()
        Dim lFolder As String = LoadSettings("COMPANY", {"GLBDomai.lxd"})
        ' An existing assembly is copied as PluginX.dll into the folder registered as the module's
        ' program path. This gives the resolver a real file to load.
        File.Copy(GetType(LyBTRCOM.BtrTable).Assembly.Location, Path.Combine(lFolder, "PluginX.dll"))
        Dim lUid As String = Guid.NewGuid.ToString("B").ToUpper
        BGLBDomai.SetGLBDomai(lUid, New GLBDomai With {.fldDomainId = 11, .fldDomainUid = lUid, .fldDomainPathProgram = lFolder, .fldDomainDllBusiness = "PluginX"}, Nothing)

        Dim lService As New GLBWinServiceCore
        Try
            ' The name matches whether the request carries the full display name or the simple
            ' name. A name that belongs to no module gives Nothing.
            Assert.NotNull(lService.ResolveAssembly(Nothing, New ResolveEventArgs("PluginX, Version=1.0.0.0, Culture=neutral")))
            Assert.NotNull(lService.ResolveAssembly(Nothing, New ResolveEventArgs("PluginX")))
            Assert.Null(lService.ResolveAssembly(Nothing, New ResolveEventArgs("PluginY, Version=1.0.0.0, Culture=neutral")))
        Finally
            ' Removing the handler in Finally means no resolve handler of this service stays on
            ' the app domain for later tests, even when an assertion fails.
            RemoveHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf lService.ResolveAssembly
        End Try
    End Sub

End Class
