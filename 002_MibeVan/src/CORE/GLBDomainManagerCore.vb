' Abstract driver for domain install, upgrade and uninstall. Each operation runs the derived
' class's PreCheck, Execute and PostCheck steps in that order and stops at the first non-zero
' code. A PreCheck failure returns at once. An Execute or PostCheck failure calls the matching
' Rollback with an enum that names the failed stage. Versions come from a file's version resource
' through GetFileVersionInfo, and any exception along the way becomes -1.
Imports System.IO
Imports MibeVan.BASE
Imports WellaVan

Namespace CORE
Public MustInherit Class GLBDomainManagerCore

#Region "Install"

    ''' <summary>
    ''' No PreCheck value exists because a rollback only follows a failed Execute or PostCheck.
    ''' </summary>
    Public Enum DomainManagerInstallFailed
        Execute
        PostCheck
    End Enum

    Protected MustOverride Function InstallPreCheck(ByVal pInstallVersion As Version) As Short
    Protected MustOverride Function InstallPostCheck(ByVal pInstallVersion As Version) As Short
    Protected MustOverride Function InstallExecute(ByVal pInstallVersion As Version) As Short
    Protected MustOverride Function InstallRollback(ByVal pFailed As DomainManagerInstallFailed, ByVal pInstallVersion As Version) As Short

    ''' <summary>
    ''' Returns -1 when the domain file is missing or anything throws, otherwise the code of the
    ''' last step run. After a failure the rollback's code replaces the failing one, so a rollback
    ''' returning 0 makes the whole call return 0.
    ''' </summary>
    Protected Function Install(ByVal pDomainPath As String, ByVal pDomainFile As String, ByVal pVersionInstall As Version) As Short
        Dim lReturnCode As Short

        Try
            If Not File.Exists(System.IO.Path.Combine(pDomainPath, pDomainFile)) Then
                lReturnCode = -1
                Return lReturnCode
            End If

            Dim lInstallVersion As Version

            If pVersionInstall Is Nothing Then
                lInstallVersion = GetFileVersionInfo(System.IO.Path.Combine(pDomainPath, pDomainFile))
            Else
                lInstallVersion = pVersionInstall
            End If

            lReturnCode = InstallPreCheck(lInstallVersion)

            If lReturnCode = 0 Then
                lReturnCode = InstallExecute(lInstallVersion)

                If lReturnCode = 0 Then
                    lReturnCode = InstallPostCheck(lInstallVersion)

                    If lReturnCode <> 0 Then
                        lReturnCode = InstallRollback(DomainManagerInstallFailed.PostCheck, lInstallVersion)
                    End If
                Else
                    lReturnCode = InstallRollback(DomainManagerInstallFailed.Execute, lInstallVersion)
                End If
            End If

        Catch ex As Exception
            lReturnCode = -1
        End Try

        Return lReturnCode
    End Function

#End Region

#Region "Upgrade"

    Public Enum DomainManagerUpgradeFailed
        Execute
        PostCheck
    End Enum

    Protected MustOverride Function UpgradePreCheck(ByVal pTGLBDomai As GLBDomai, ByVal pVersionCurrent As Version, ByVal pVersionNew As Version) As Short
    Protected MustOverride Function UpgradePostCheck(ByVal pTGLBDomai As GLBDomai, ByVal pVersionCurrent As Version, ByVal pVersionNew As Version) As Short
    Protected MustOverride Function UpgradeExecute(ByVal pTGLBDomai As GLBDomai, ByVal pVersionCurrent As Version, ByVal pVersionNew As Version) As Short
    Protected MustOverride Function UpgradeRollback(ByVal pFailed As DomainManagerUpgradeFailed, ByVal pTGLBDomai As GLBDomai, ByVal pVersionCurrent As Version, ByVal pVersionNew As Version) As Short

    ''' <summary>
    ''' Codes before any step runs: -1 for an empty or Nothing uid, since Nothing equals
    ''' String.Empty in a VB string comparison, and -2 for no target version. A domain that is not
    ''' found returns the lookup's code, and a downgrade returns -3.
    ''' </summary>
    Public Function Upgrade(ByVal pDomainUid As String, ByVal pVersionNew As Version) As Short
        Dim lReturnCode As Short
        Dim lTGLBDomai As GLBDomai
        Dim lException As GLBExceptionBase = Nothing
        Dim lVersionCurrent As Version = Nothing

        Try
            If pDomainUid = String.Empty Then
                lReturnCode = -1
                Return lReturnCode
            End If

            If pVersionNew Is Nothing Then
                lReturnCode = -2
                Return lReturnCode
            End If

            lTGLBDomai = New GLBDomai
            lReturnCode = BGLBDomai.GetGLBDomai(pDomainUid, lTGLBDomai, lException)

            If lReturnCode = 0 Then
                ' The current version is the FileVersion of the file named by fldDomainDllTypes
                ' inside fldDomainPathProgram.
                lVersionCurrent = GetFileVersionInfo(System.IO.Path.Combine(lTGLBDomai.fldDomainPathProgram, lTGLBDomai.fldDomainDllTypes))

                If lVersionCurrent > pVersionNew Then
                    lReturnCode = -3
                    Return lReturnCode
                End If

                lReturnCode = UpgradePreCheck(lTGLBDomai, lVersionCurrent, pVersionNew)

                If lReturnCode = 0 Then
                    lReturnCode = UpgradeExecute(lTGLBDomai, lVersionCurrent, pVersionNew)

                    If lReturnCode = 0 Then
                        lReturnCode = UpgradePostCheck(lTGLBDomai, lVersionCurrent, pVersionNew)

                        If lReturnCode <> 0 Then
                            lReturnCode = UpgradeRollback(DomainManagerUpgradeFailed.PostCheck, lTGLBDomai, lVersionCurrent, pVersionNew)
                        End If
                    Else
                        lReturnCode = UpgradeRollback(DomainManagerUpgradeFailed.Execute, lTGLBDomai, lVersionCurrent, pVersionNew)
                    End If
                End If
            End If

        Catch ex As Exception
            lReturnCode = -1
        End Try

        Return lReturnCode
    End Function

#End Region

#Region "Uninstall"

    Public Enum DomainManagerUninstallFailed
        Execute
        PostCheck
    End Enum

    Protected MustOverride Function UninstallPreCheck(ByVal pTGLBDomai As GLBDomai, ByVal lVersionCurrent As Version) As Short
    Protected MustOverride Function UninstallExecute(ByVal pTGLBDomai As GLBDomai, ByVal lVersionCurrent As Version) As Short
    Protected MustOverride Function UninstallPostCheck(ByVal pTGLBDomai As GLBDomai, ByVal lVersionCurrent As Version) As Short
    Protected MustOverride Function UninstallRollback(ByVal pFailed As DomainManagerUninstallFailed, ByVal pTGLBDomai As GLBDomai, ByVal lVersionCurrent As Version) As Short

    ''' <summary>
    ''' Follows the same sequence as Upgrade without a version comparison; the current version is
    ''' still read so that each step and the rollback receive it.
    ''' </summary>
    Public Function Unistall(ByVal pDomainUid As String) As Short
        Dim lReturnCode As Short
        Dim lTGLBDomai As GLBDomai
        Dim lException As GLBExceptionBase = Nothing
        Dim lVersionCurrent As Version = Nothing

        Try
            If pDomainUid = String.Empty Then
                lReturnCode = -1
                Return lReturnCode
            End If

            lTGLBDomai = New GLBDomai
            lReturnCode = BGLBDomai.GetGLBDomai(pDomainUid, lTGLBDomai, lException)

            If lReturnCode = 0 Then
                lVersionCurrent = GetFileVersionInfo(System.IO.Path.Combine(lTGLBDomai.fldDomainPathProgram, lTGLBDomai.fldDomainDllTypes))
                lReturnCode = UninstallPreCheck(lTGLBDomai, lVersionCurrent)

                If lReturnCode = 0 Then
                    lReturnCode = UninstallExecute(lTGLBDomai, lVersionCurrent)

                    If lReturnCode = 0 Then
                        lReturnCode = UninstallPostCheck(lTGLBDomai, lVersionCurrent)

                        If lReturnCode <> 0 Then
                            lReturnCode = UninstallRollback(DomainManagerUninstallFailed.PostCheck, lTGLBDomai, lVersionCurrent)
                        End If
                    Else
                        lReturnCode = UninstallRollback(DomainManagerUninstallFailed.Execute, lTGLBDomai, lVersionCurrent)
                    End If
                End If
            End If

        Catch ex As Exception
            lReturnCode = -1
        End Try

        Return lReturnCode
    End Function

#End Region

    ''' <summary>
    ''' Throws when the file is missing or its FileVersion is absent or cannot be parsed; the
    ''' callers above turn that into -1 in their Catch.
    ''' </summary>
    Protected Function GetFileVersionInfo(ByVal pFilename As String) As Version
        Return Version.Parse(System.Diagnostics.FileVersionInfo.GetVersionInfo(pFilename).FileVersion)
    End Function

End Class

End Namespace
