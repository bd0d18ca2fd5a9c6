' Shows a WPF open-file dialog built from the caller's title, start folder and filter. If a file
' is picked and a copy folder is given, it also copies that file into the folder under its bare
' name and overwrites any file already there. Failures are logged and handed back through
' pException rather than thrown.
Imports System.ServiceProcess
Imports Microsoft.VisualBasic.MyServices
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Permissions
Imports System.Windows
Imports System.Windows.Controls
Imports WellaVan
Imports MibeVan.CORE
Imports MibeVan.BASE
Imports Microsoft.Win32

Namespace COMMON
Public Class GLBShared
    Inherits GLBCore


    Public Shared Function OpenFileDialog(pFilter As String,
                                          pInitialDirectory As String,
                                          pTitleDialog As String,
                                          pCopyDirectory As String,
                                          ByRef pException As GLBExceptionBase) As Microsoft.Win32.OpenFileDialog
        Dim lReturn As Microsoft.Win32.OpenFileDialog
        Dim lFileName As String = String.Empty
        Dim lCopy As Boolean = False
        Try
            lReturn = New Microsoft.Win32.OpenFileDialog
            With lReturn
                .Title = pTitleDialog
                .InitialDirectory = pInitialDirectory
                .Filter = pFilter
            End With
            ' ShowDialog returns a nullable Boolean, and a cancel skips the copy. The dialog
            ' object is still returned in that case, so callers must check its FileName.
            If lReturn.ShowDialog() Then
                lFileName = lReturn.SafeFileName
                If pCopyDirectory <> String.Empty Then
                    ' The copy is skipped only when the picked file is itself the target, for
                    ' example a.txt picked from the copy folder, where it would be copied onto
                    ' itself.
                    If Not File.Exists(System.IO.Path.Combine(pCopyDirectory, lFileName)) Or Not lReturn.FileName.Equals(System.IO.Path.Combine(pCopyDirectory, lFileName)) Then
                        File.Copy(lReturn.FileName, System.IO.Path.Combine(pCopyDirectory, lFileName), True)
                    End If
                End If
            End If
        Catch ex As Exception
            ' A new exception object is made only when the logger returns 0.
            If BGLBLog.SetGLBLog(ex, pException) = 0 Then
                pException = New GLBExceptionBase(ex)
            End If
            ' A Nothing result is how callers tell that the call failed.
            lReturn = Nothing
        End Try
        Return lReturn
    End Function


End Class
End Namespace
