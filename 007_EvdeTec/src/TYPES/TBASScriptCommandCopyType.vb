' Copies files that match a mask from one folder to another as a script command. Fill reads the
' command's named parameters into the properties. Execute expands variables in the source,
' destination and mask, then copies each matching file that is not excluded and reports every file
' through OnNotify. GetCommandLine writes the set properties back as NAME=value pairs separated by
' |@|. Fill must run before Execute, because Execute reads only the properties; GetSyntax gives
' the fixed template of every recognised parameter name.
Imports WellaVan
Imports System.IO

Namespace TYPES

    Public Class TBASScriptCommandCopyType

        Inherits TBASScriptCommandType

#Region " Declarations "

        Public Property Source As String
        Public Property Destination As String
        Public Property Mask As String
        ''' <summary>
        ''' Matched against file names as a plain substring test, without variable expansion. With
        ''' Exclude "a.txt;b.txt", both "b.txt" and "a.tx" are skipped, because each is contained in
        ''' that text.
        ''' </summary>
        Public Property Exclude As String
        Public Property CanOverWrite As Boolean
        Public Property DeleteBeforeCopy As Boolean
        Public Property IgnoreErrors As Boolean

#End Region

#Region " Constructors "
        ''' <summary>
        ''' Strings start empty, so GetCommandLine's emptiness checks and Exclude.Contains have a
        ''' value on a fresh command; the three flags start False.
        ''' </summary>
        Sub New()
            Source = String.Empty
            Destination = String.Empty
            Mask = String.Empty
            Exclude = String.Empty
        End Sub
#End Region

#Region " Overrides "

        'Overrides
        Public Overrides Function Fill() As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode

            ' Only parameters that are present change a property, and unknown names are ignored.
            ' Absent names keep their current values, so a reused instance carries over earlier
            ' settings. The flags go through CType to Boolean, which turns the True/False text
            ' written by GetCommandLine back into a flag.
            For Each Param In Parameters
                Select Case Param.Name

                    Case "SOURCE"
                        Source = Param.Value

                    Case "DESTINATION"
                        Destination = Param.Value

                    Case "MASK"
                        Mask = Param.Value

                    Case "EXCLUDE"
                        Exclude = Param.Value

                    Case "CANOVERWRITE"
                        CanOverWrite = CType(Param.Value, Boolean)

                    Case "DELETEBEFORECOPY"
                        DeleteBeforeCopy = CType(Param.Value, Boolean)

                    Case "IGNOREERRORS"
                        IgnoreErrors = CType(Param.Value, Boolean)

                End Select
            Next

            Return vReturnCode
        End Function

        Public Overrides Function Execute() As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode
            Dim MyCopy As String
            Dim sFiles() As String
            Dim sSource As String
            Dim sDestination As String
            Dim sMask As String
            Dim sNewFile As String
            Dim sSourceExists As Boolean

            OnCommandExecuteStart()

            ' Variables are expanded into locals on every run, so the stored Source, Destination
            ' and Mask stay unexpanded and GetCommandLine writes them back as entered.
            sSource = ParseVariable(Source, Variables)
            sDestination = ParseVariable(Destination, Variables)
            sMask = ParseVariable(Mask, Variables)

            ' Check if source folder exists 
            '-------------------------------
            If Not Directory.Exists(sSource) Then
                ' A missing source gives ReturnCode -100 and a notice unless IgnoreErrors is set.
                ' With IgnoreErrors set, the flag below is raised, so the copy is skipped silently
                ' and the default code is returned.
                If Not IgnoreErrors Then
                    vReturnCode.ReturnCode = -100
                    vReturnCode.ReturnInfo = $"Source does not exists ({sSource})"
                    OnNotify(vReturnCode.ReturnInfo)
                Else
                    sSourceExists = True
                End If
            End If

            ' Check Destination 
            '-------------------------------
            If Not Directory.Exists(sDestination) Then
                ' The destination folder is created even when the source was missing, before the
                ' copy step decides whether to run.
                Directory.CreateDirectory(sDestination)
            End If

            ' Copying happens only when the source exists: the flag is True after an ignored
            ' missing source, and the return code is non-zero after a reported one.
            If Not sSourceExists Then
                If vReturnCode.ReturnCode = 0 Then

                    ' Only the top level of the source folder is searched, so files in subfolders
                    ' are not copied.
                    sFiles = Directory.GetFiles(sSource, sMask)

                    For Each MyCopy In sFiles

                        ' Each file keeps its own name and lands directly in the destination
                        ' folder.
                        sNewFile = System.IO.Path.Combine(sDestination, System.IO.Path.GetFileName(MyCopy))

                        ' The delete runs only for files that pass the Exclude test, so an existing
                        ' destination file with an excluded name is kept.
                        If DeleteBeforeCopy AndAlso Not Exclude.Contains(System.IO.Path.GetFileName(MyCopy)) Then
                            If File.Exists(sNewFile) Then
                                File.Delete(sNewFile)
                            End If
                        End If

                        If Not Exclude.Contains(System.IO.Path.GetFileName(MyCopy)) Then
                            ' With CanOverWrite False, an existing target makes File.Copy throw;
                            ' the error is caught and reported only when IgnoreErrors is set.
                            Try
                                File.Copy(MyCopy, sNewFile, CanOverWrite)
                            Catch ex As Exception When IgnoreErrors
                                ' Without IgnoreErrors the exception is not caught here, and it
                                ' leaves Execute before OnCommandExecuteFinished is reached.
                                OnNotify($"File <{System.IO.Path.GetFileName(MyCopy)}> NOT copied to <{sDestination}> ({ex.Message})")
                                Continue For
                            End Try

                            ' Success is judged by the target file being present after the copy.
                            If File.Exists(sNewFile) Then
                                OnNotify($"File <{System.IO.Path.GetFileName(MyCopy)}> copied to <{sDestination}>")
                            Else
                                OnNotify($"File <{System.IO.Path.GetFileName(MyCopy)}> NOT copied to <{sDestination}>")
                            End If
                        End If
                    Next

                End If
            End If

            OnCommandExecuteFinished(vReturnCode)

            Return vReturnCode
        End Function

        Public Overrides Function GetSyntax(ByRef pSyntax As String) As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode

            ' The placeholders name each recognised parameter; |@| is the separator between
            ' parameters.
            pSyntax = "COPY|@|SOURCE=<SourcePath>|@|DESTINATION=<DestinationPath>|@|MASK=<Mask>|@|EXCLUDE=<Exlcude>|@|" &
                      "CANOVERWRITE=<CanOverWrite>|@|DELETEBEFORECOPY=<DeleteBeforeCopy>|@|IGNOREERRORS=<IgnoreErrors>"

            Return vReturnCode
        End Function
        Public Overrides Function GetCommandLine(ByRef pCommandLine As String) As GLBReturnCode
            Dim vReturnCode As New GLBReturnCode

            ' Text is appended, so any content the caller already passed in is kept in front of
            ' this command.
            pCommandLine += "COPY|@|"

            If Source <> String.Empty Then pCommandLine += $"SOURCE={Source}|@|"
            If Destination <> String.Empty Then pCommandLine += $"DESTINATION={Destination}|@|"
            If Mask <> String.Empty Then pCommandLine += $"MASK={Mask}|@|"
            If Exclude <> String.Empty Then pCommandLine += $"EXCLUDE={Exclude}|@|"
            ' False flags and empty strings are left out, which matches the defaults a fresh
            ' instance keeps when Fill finds no value; True flags are written as "True".
            If CanOverWrite Then pCommandLine += $"CANOVERWRITE={CanOverWrite}|@|"
            If DeleteBeforeCopy Then pCommandLine += $"DELETEBEFORECOPY={DeleteBeforeCopy}|@|"
            If IgnoreErrors Then pCommandLine += $"IGNOREERRORS={IgnoreErrors}|@|"

            ' Drops the separator after the last parameter, so "COPY|@|SOURCE=x|@|" becomes
            ' "COPY|@|SOURCE=x".
            If pCommandLine.EndsWith("|@|") Then
                pCommandLine = pCommandLine.Substring(0, pCommandLine.Length - 3)
            End If

            Return vReturnCode
        End Function

#End Region

    End Class

End Namespace
