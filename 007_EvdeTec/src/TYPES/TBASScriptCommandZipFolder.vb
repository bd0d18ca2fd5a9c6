' Script command that zips a folder into a file. Fill copies the named Parameters into the
' properties and must run before Execute. Execute resolves each property through ParseVariable,
' handles an existing target according to DeleteBeforeOverwrite and IgnoreErrors, creates the
' destination folder and zips the source. It reports start, notices and finish through base-class
' hooks. GetSyntax and GetCommandLine both produce the "|@|"-separated NAME=value text form.
Imports WellaVan
Imports System.IO

Namespace TYPES
Public Class TBASScriptCommandZipFolder
    Inherits TBASScriptCommandType

    Public Property Source As String
    Public Property Destination As String
    Public Property FileName As String
    Public Property DeleteBeforeOverwrite As Boolean
    Public Property IgnoreErrors As Boolean

    Public Sub New() : End Sub

    Public Overrides Function Fill() As GLBReturnCode

        Fill = New GLBReturnCode

        ' Names match only in upper case. Unknown names are ignored, and a repeated name
        ' overwrites the earlier value. CBool accepts "True", "False" or numbers and throws
        ' InvalidCastException on other text.
        For Each lParameter In Parameters

            Select Case lParameter.Name
                Case "SOURCE"
                    Me.Source = lParameter.Value

                Case "DESTINATION"
                    Me.Destination = lParameter.Value

                Case "FILENAME"
                    Me.FileName = lParameter.Value

                Case "DELETEBEFOREOVERWRITE"
                    Me.DeleteBeforeOverwrite = CBool(lParameter.Value)

                Case "IGNOREERRORS"
                    Me.IgnoreErrors = CBool(lParameter.Value)

            End Select
        Next
    End Function

    Public Overrides Function Execute() As GLBReturnCode

        Execute = New GLBReturnCode

        OnCommandExecuteStart()

        ' Set only when the target exists, DeleteBeforeOverwrite is False and IgnoreErrors is
        ' True. Zipping is then skipped, the old file stays and ReturnCode remains 0.
        Dim InProcessing As Boolean

        Dim lSourcePath = ParseVariable(Source, Variables)
        Dim lDestinationPath = ParseVariable(Destination, Variables)
        Dim lZipFileName = ParseVariable(FileName, Variables)

        '/// Check if destination already exists
        If File.Exists(Path.Combine(lDestinationPath, lZipFileName)) Then
            If Not (DeleteBeforeOverwrite) Then
                If Not (IgnoreErrors) Then
                    ' When the target exists and neither flag is set, the code is -100. The folder
                    ' step and the finish hook still run, but the ReturnCode check skips zipping.
                    Execute.ReturnCode = -100
                    Execute.ReturnInfo = $"Destination file already exists ({lDestinationPath})"
                    OnNotify(Execute.ReturnInfo)
                Else
                    InProcessing = True
                End If
            Else
                ' With DeleteBeforeOverwrite set, the old file is removed whatever IgnoreErrors
                ' says.
                File.Delete(Path.Combine(lDestinationPath, lZipFileName))
            End If
        End If

        '/// Create destination folder
        If Not (Directory.Exists(lDestinationPath)) Then

            Directory.CreateDirectory(lDestinationPath)

        End If

        If Not (InProcessing) Then

            If Execute.ReturnCode = 0 Then

                ' The filter swallows failures only when IgnoreErrors is True. Otherwise the
                ' exception leaves Execute and OnCommandExecuteFinished is not reached.
                Try
                    Compression.ZipFile.CreateFromDirectory(lSourcePath, Path.Combine(lDestinationPath, lZipFileName))
                Catch ex As Exception When IgnoreErrors
                End Try

                ' Success is judged by whether the file exists afterwards, so a swallowed failure
                ' yields the NOT created notice.
                If File.Exists(Path.Combine(lDestinationPath, lZipFileName)) Then

                    OnNotify($"File <{lZipFileName}> created at <{Path.GetFullPath(lDestinationPath)}>")

                Else

                    OnNotify($"File <{lZipFileName}> NOT created at <{Path.GetFullPath(lDestinationPath)}>")

                End If

            End If

        End If

        OnCommandExecuteFinished(Execute)

    End Function

    Public Overrides Function GetSyntax(ByRef pSyntax As String) As GLBReturnCode

        GetSyntax = New GLBReturnCode

        pSyntax = "ZIPFOLDER|@|SOURCE=<SourcePath>|@|DESTINATION=<DestinationPath>|@|FILENAME=<FileName>|@|DELETEBEFOREOVERWRITE=<DeleteBeforeOverwrite>|@|IGNOREERRORS=<IgnoreErrors>"

    End Function

    ''' <summary>
    ''' The text is appended to whatever pCommandLine already holds. Empty or Nothing strings and
    ''' False flags are left out. For example, Destination "out" and FileName "a.zip" give
    ''' "ZIPFOLDER|@|DESTINATION=out|@|FILENAME=a.zip". A set flag is written as "True".
    ''' </summary>
    Public Overrides Function GetCommandLine(ByRef pCommandLine As String) As GLBReturnCode

        GetCommandLine = New GLBReturnCode

        pCommandLine += "ZIPFOLDER|@|"
        If Source <> String.Empty Then
            pCommandLine += $"SOURCE={Source}|@|"
        End If
        If Destination <> String.Empty Then
            pCommandLine += $"DESTINATION={Destination}|@|"
        End If
        If FileName <> String.Empty Then
            pCommandLine += $"FILENAME={FileName}|@|"
        End If
        If DeleteBeforeOverwrite Then
            pCommandLine += $"DELETEBEFOREOVERWRITE={DeleteBeforeOverwrite}|@|"
        End If
        If IgnoreErrors Then
            pCommandLine += $"IGNOREERRORS={IgnoreErrors}|@|"
        End If
        ' Drops the trailing separator. With no properties set, the appended text becomes just
        ' "ZIPFOLDER".
        If pCommandLine.EndsWith("|@|") Then
            pCommandLine = pCommandLine.Substring(0, pCommandLine.Length - 3)
        End If

    End Function

End Class
End Namespace
