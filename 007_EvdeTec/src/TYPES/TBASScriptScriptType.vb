' Reads a line-based script into command objects and named variables, then runs the commands in
' order while relaying their events to whoever listens on the script. Each line holds a keyword
' and fields separated by "|@|". Load routes VARIABLE lines into the shared Variables collection
' and other known keywords into Commands, handing every command the same Variables instance. Run
' executes Commands one after another, attaching its relay handlers to each command only while
' that command executes. IsLoaded and IsRunning gate the calls: Run needs a prior Load, and Load
' and Clear refuse while a run is in progress.
Namespace TYPES
    Public Class TBASScriptScriptType

        Public Property Variables As TBASScriptVariableCollObsType

        Public Property Commands As Collections.ObjectModel.Collection(Of TBASScriptCommandType)

        Public Property FileName As String

        Public Property Path As String

        ''' <summary>
        ''' Declared without an As clause, so callers get an Object. For Path "C:\s" and FileName
        ''' "a.txt" it yields "C:\s\a.txt".
        ''' </summary>
        Public ReadOnly Property FullPath
            Get
                Return IO.Path.Combine(Path, FileName)
            End Get
        End Property

        ''' <summary>
        ''' Set only by the stream Load and cleared by Clear; Run returns -100 while it is False.
        ''' </summary>
        Public Property IsLoaded As Boolean

        ''' <summary>
        ''' Set by Run for the length of a run and reset in its Finally; Load and Clear return -101
        ''' while it is True.
        ''' </summary>
        Public Property IsRunning As Boolean


        ''' <summary>
        ''' Commands keep the Variables reference they were given at load time, so assigning a new
        ''' collection to Variables afterwards does not reach commands that are already loaded.
        ''' </summary>
        Public Sub New()
            Commands = New Collections.ObjectModel.Collection(Of TBASScriptCommandType)
            Variables = New TBASScriptVariableCollObsType
        End Sub

        ''' <summary>
        ''' Returns a default GLBReturnCode on success; -101 leaves all state untouched when a run
        ''' is active.
        ''' </summary>
        Public Function Clear() As WellaVan.GLBReturnCode
            Dim Response As New WellaVan.GLBReturnCode

            If IsRunning Then
                Response.ReturnCode = -101
                Response.ReturnInfo = "Script running"

                Return Response
            End If

            Variables.Clear()
            Commands.Clear()

            FileName = String.Empty
            Path = String.Empty
            IsLoaded = False

            Return Response
        End Function

        ''' <summary>
        ''' Serialises each command back to its script line, one line per command, into a UTF-8
        ''' memory stream, then parses that stream. The result replaces nothing: the commands are
        ''' added to whatever is already loaded.
        ''' </summary>
        Public Function Load(ByRef pCommandsCollObs As TBASScriptCommandCollObsType) As WellaVan.GLBReturnCode
            Dim ReturnCode = New WellaVan.GLBReturnCode
            Dim CommandLine As String
            Dim Encoding As New System.Text.UTF8Encoding
            Dim MemStream As New IO.MemoryStream

            For Each Command As TBASScriptCommandType In pCommandsCollObs
                CommandLine = String.Empty
                ' The code from GetCommandLine is overwritten on the next pass and by the final
                ' Load, so only the parse result reaches the caller.
                ReturnCode = Command.GetCommandLine(CommandLine)

                MemStream.Write(Encoding.GetBytes(CommandLine), 0, Encoding.GetByteCount(CommandLine))
                ' Passing the char count as the byte count works because CR and LF each encode to
                ' one byte in UTF-8.
                MemStream.Write(Encoding.GetBytes(Environment.NewLine), 0, Environment.NewLine.Length)
            Next

            MemStream.Flush()
            ReturnCode = Load(MemStream)

            Return ReturnCode
        End Function

        ''' <summary>
        ''' Path and FileName are stored before the file is opened, so FullPath reflects the new
        ''' location even when opening fails.
        ''' </summary>
        Public Function Load(ByRef pPath As String, ByRef pFileName As String) As WellaVan.GLBReturnCode
            Dim Response As New WellaVan.GLBReturnCode
            Dim Stream As IO.FileStream

            Path = pPath
            FileName = pFileName

            ' FileMode.Open throws if the file does not exist; that exception reaches the caller,
            ' because the Try only covers the parsing and closing.
            Stream = New IO.FileStream(FullPath, IO.FileMode.Open)
            Try
                Stream.Position = 0

                Response = Load(Stream)
            Finally
                Stream.Close()
            End Try

            Return Response
        End Function

        ''' <summary>
        ''' Appends to Commands and Variables without clearing them, so call Clear first to replace
        ''' a script. Reading starts at position 0, so the stream must be seekable.
        ''' </summary>
        Public Function Load(ByRef pStream As IO.Stream) As WellaVan.GLBReturnCode
            Dim Response As New WellaVan.GLBReturnCode
            Dim BASScriptReader As IO.StreamReader
            Dim BASCommand As String
            Dim BASCommandPartsRaw() As String
            Dim BASCommandParts() As String

            If IsRunning Then
                Response.ReturnCode = -101
                Response.ReturnInfo = "Script running"

                Return Response
            End If

            BASScriptReader = New IO.StreamReader(pStream)

            BASScriptReader.BaseStream.Position = 0

            While Not BASScriptReader.EndOfStream
                BASCommand = BASScriptReader.ReadLine
                ' For "VARIABLE|@|NAME=X|@|VALUE=1" the raw array has three entries, so UBound is
                ' 2; BASCommandParts gets two slots holding "NAME=X" and "VALUE=1". A line with
                ' only a keyword gives an empty parts array.
                BASCommandPartsRaw = Split(BASCommand, "|@|")
                ReDim BASCommandParts(UBound(BASCommandPartsRaw) - 1)
                Array.Copy(BASCommandPartsRaw, 1, BASCommandParts, 0, UBound(BASCommandPartsRaw))

                ' Lines whose keyword matches no case are skipped without any error or return
                ' code.
                Select Case BASCommandPartsRaw(0)
                    Case "MSGBOX"
                        Dim CommandMessageBox = New TBASScriptCommandMessageBoxType

                        ' Every command gets the same Variables instance, so variables declared on
                        ' later lines are already in it when Run executes the command. It is set
                        ' before Parse, whose Fill looks up RESULTVARIABLE in it.
                        CommandMessageBox.Variables = Variables
                        ParseCommand(CommandMessageBox, BASCommandParts)

                        Commands.Add(CommandMessageBox)
                    ' Variables go only into Variables, never into Commands, so Run never executes
                    ' them.
                    Case "VARIABLE"
                        Dim Variable = New TBASScriptVariableType

                        Variable.Parse(BASCommandParts)

                        Variables.Add(Variable)

                    Case "DELETEFOLDER"
                        Dim CommandFolderDelete = New TBASScriptCommandDeleteFolderType

                        ParseCommand(CommandFolderDelete, BASCommandParts)
                        ' Here the shared reference is set after ParseCommand returns, so it is in
                        ' place for Execute but not while Parse runs.
                        CommandFolderDelete.Variables = Variables

                        Commands.Add(CommandFolderDelete)

                    Case "COPY"
                        Dim CommandCopy = New TBASScriptCommandCopyType

                        ParseCommand(CommandCopy, BASCommandParts)
                        CommandCopy.Variables = Variables

                        Commands.Add(CommandCopy)

                    Case "CREATEFILE"
                        Dim CommandFile = New TBASScriptCommandCreateFile

                        ParseCommand(CommandFile, BASCommandParts)
                        CommandFile.Variables = Variables

                        Commands.Add(CommandFile)

                    Case "ZIPFOLDER"
                        Dim CommandZipFolder = New TBASScriptCommandZipFolder

                        ParseCommand(CommandZipFolder, BASCommandParts)
                        CommandZipFolder.Variables = Variables

                        Commands.Add(CommandZipFolder)

                End Select
            End While

            BASScriptReader.Close()
            BASScriptReader = Nothing

            ' The return codes from ParseCommand are discarded, so the load reports success even
            ' when a command's Parse failed.
            IsLoaded = True

            Return Response
        End Function

        ''' <summary>
        ''' Parses one command while its parse events are handed on through this script's events.
        ''' </summary>
        Private Function ParseCommand(pCommand As TBASScriptCommandType, pParts As String()) As WellaVan.GLBReturnCode
            ' The handlers stay attached only while Parse runs, and the Finally detaches them even
            ' if Parse throws, so repeated loads do not pile handlers onto commands.
            AddHandler pCommand.CommandParseStart, AddressOf OnCommandParseStart
            AddHandler pCommand.CommandParseFinished, AddressOf OnCommandParseFinished
            Try
                Return pCommand.Parse(pParts)
            Finally
                RemoveHandler pCommand.CommandParseStart, AddressOf OnCommandParseStart
                RemoveHandler pCommand.CommandParseFinished, AddressOf OnCommandParseFinished
            End Try
        End Function

        ''' <summary>
        ''' Failed commands do not stop the loop, and there is no check of their return codes
        ''' between steps. Any exception from a command ends the run with -1 and its message.
        ''' </summary>
        Public Function Run() As WellaVan.GLBReturnCode
            Dim ReturnCode = New WellaVan.GLBReturnCode

            Try
                If Not IsLoaded Then
                    ReturnCode.ReturnCode = -100
                    ReturnCode.ReturnInfo = "No script loaded"

                    Return ReturnCode
                End If

                If IsRunning Then
                    ReturnCode.ReturnCode = -101
                    ReturnCode.ReturnInfo = "Script already running"

                    Return ReturnCode
                End If

                ' Set inside the Try so the Finally always resets it when a command throws.
                IsRunning = True

                RaiseEvent ScriptExecuteStart()

                ' Execution follows the order in which Load added the commands.
                For Each Command As TBASScriptCommandType In Commands
                    AddHandler Command.CommandExecuteStart, AddressOf OnCommandExecuteStart
                    AddHandler Command.CommandExecuteFinished, AddressOf OnCommandExecuteFinished
                    AddHandler Command.CommandParseStart, AddressOf OnCommandParseStart
                    AddHandler Command.CommandParseFinished, AddressOf OnCommandParseFinished
                    AddHandler Command.Notify, AddressOf OnNotify

                    Try
                        ' Each result overwrites the previous one. With commands A then B,
                        ' ScriptExecuteFinished and the caller see B's code even if A failed.
                        ReturnCode = Command.Execute
                    Finally
                        RemoveHandler Command.CommandExecuteStart, AddressOf OnCommandExecuteStart
                        RemoveHandler Command.CommandExecuteFinished, AddressOf OnCommandExecuteFinished
                        RemoveHandler Command.CommandParseStart, AddressOf OnCommandParseStart
                        RemoveHandler Command.CommandParseFinished, AddressOf OnCommandParseFinished
                        RemoveHandler Command.Notify, AddressOf OnNotify
                    End Try
                Next

                ' Skipped when an exception is caught, so listeners get ScriptExecuteStart with no
                ' matching finish. With no commands, it carries a default GLBReturnCode.
                RaiseEvent ScriptExecuteFinished(ReturnCode)

            Catch ex As Exception
                ReturnCode.ReturnCode = -1
                ReturnCode.ReturnInfo = ex.Message
            Finally
                IsRunning = False
            End Try

            Return ReturnCode

        End Function

        Public Event ScriptExecuteStart()

        Public Event ScriptExecuteFinished(pGLBReturnCode As WellaVan.GLBReturnCode)

        Public Event CommandExecuteStart()

        Public Event CommandExecuteFinished(pGLBReturnCode As WellaVan.GLBReturnCode)

        Public Event CommandParseStart()

        Public Event CommandParseFinished()

        Public Event Notify(pMessage As String)

        ''' <summary>
        ''' These relays are the handlers ParseCommand and Run attach to each command, so script
        ''' listeners see every command's events under one source.
        ''' </summary>
        Public Sub OnCommandExecuteStart()
            RaiseEvent CommandExecuteStart()
        End Sub

        Public Sub OnCommandExecuteFinished(pGLBReturnCode As WellaVan.GLBReturnCode)
            RaiseEvent CommandExecuteFinished(pGLBReturnCode)
        End Sub

        Public Sub OnCommandParseStart()
            RaiseEvent CommandParseStart()
        End Sub

        Public Sub OnCommandParseFinished()
            RaiseEvent CommandParseFinished()
        End Sub

        Public Sub OnNotify(pMessage As String)
            RaiseEvent Notify(pMessage)
        End Sub

    End Class

    ''' <summary>
    ''' Observable so bound views see variables added by Load and removed by Clear.
    ''' </summary>
    Public Class TBASScriptVariableCollObsType
        Inherits Collections.ObjectModel.ObservableCollection(Of TBASScriptVariableType)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Compares names after ToUpper, so "path" finds "PATH". It returns the first match in
        ''' insertion order, or Nothing when no name matches.
        ''' </summary>
        Public Function GetVariableByName(ByRef pName As String) As TBASScriptVariableType
            Dim Response As TBASScriptVariableType = Nothing

            For Each Variable In Items
                If Variable.Name.ToUpper = pName.ToUpper Then
                    Response = Variable
                    Exit For
                End If
            Next

            Return Response
        End Function

    End Class

    ''' <summary>
    ''' Inherits the command base only to share the GetCommandLine serialisation. The other
    ''' overrides are stubs.
    ''' </summary>
    Public Class TBASScriptVariableType
        Inherits TBASScriptCommandType

        Public Property Name As String

        Public Property Value As String

        ''' <summary>
        ''' A later NAME or VALUE part overwrites an earlier one. Only the text between the first
        ''' and second "=" is kept, so "VALUE=a=b" sets Value to "a".
        ''' </summary>
        Public Function Parse(ByRef pParts As String()) As WellaVan.GLBReturnCode
            Dim Response As New WellaVan.GLBReturnCode
            Dim VariablePart As String()

            For Each Part In pParts
                VariablePart = Split(Part, "=")
                ' Parts without any "=" are skipped.
                If UBound(VariablePart) < 1 Then Continue For

                Select Case VariablePart(0)
                    Case "NAME"
                        Name = VariablePart(1)
                    Case "VALUE"
                        Value = VariablePart(1)
                End Select
            Next

            Return Response
        End Function

        ''' <summary>
        ''' Appends to the caller's string rather than replacing it. Name "X" with Value "1" gives
        ''' "VARIABLE|@|NAME=X|@|VALUE=1", and a Nothing or empty field is left out.
        ''' </summary>
        Public Overrides Function GetCommandLine(ByRef pCommandLine As String) As WellaVan.GLBReturnCode
            Dim Response As New WellaVan.GLBReturnCode

            pCommandLine += "VARIABLE|@|"

            If Name <> String.Empty Then
                pCommandLine += String.Format("NAME={0}|@|", Name)
            End If

            If Value <> String.Empty Then
                pCommandLine += String.Format("VALUE={0}|@|", Value)
            End If

            ' Trims the separator left after the last field. With both fields empty the line is
            ' just "VARIABLE", which still parses back to a variable.
            If pCommandLine.EndsWith("|@|") Then
                pCommandLine = pCommandLine.Substring(0, pCommandLine.Length - 3)
            End If

            Return Response
        End Function

        ''' <summary>
        ''' These return Nothing rather than a GLBReturnCode. Load never puts a variable into
        ''' Commands, so Run does not reach them.
        ''' </summary>
        Public Overrides Function Fill() As WellaVan.GLBReturnCode
            Return Nothing
        End Function

        Public Overrides Function Execute() As WellaVan.GLBReturnCode
            Return Nothing
        End Function

        Public Overrides Function GetSyntax(ByRef pSyntax As String) As WellaVan.GLBReturnCode
            Return Nothing
        End Function

    End Class

End Namespace
