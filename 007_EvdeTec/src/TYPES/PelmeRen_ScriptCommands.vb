' Implements two script commands, CREATEFILE and DELETEFOLDER, on top of TBASScriptCommandType.
' Fill copies the named Parameters into properties. Execute expands variables with ParseVariable,
' acts on the file system, and brackets the work with OnCommandExecuteStart and
' OnCommandExecuteFinished. GetCommandLine writes the properties back as one line separated by
' |@|, in the shape that GetSyntax shows. Failures set ReturnCode -100 and send the same text
' through OnNotify, while IgnoreErrors turns failures into silent skips or swallowed exceptions.
Namespace TYPES

  Public Class TBASScriptCommandCreateFile
    Inherits TBASScriptCommandType
    Private pvData As String
#Region "Properties"
    Public Property Destination As String
    Public Property FileName As String
    Public Property Data As String
      Get
        Return pvData
      End Get
      Set(value As String)
        pvData = value
      End Set
    End Property
    Public Property DeleteBeforeOverwrite As Boolean
    Public Property IgnoreErrors As Boolean
#End Region
    ''' <summary>
    ''' Parameter names that match no case are ignored, and a parameter that is absent leaves its
    ''' property unchanged. The two flags go through CType, so text that is not a valid Boolean,
    ''' such as anything other than True or False, throws InvalidCastException.
    ''' </summary>
    Public Overrides Function Fill() As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode = New WellaVan.GLBReturnCode
      For Each item In Parameters
        Select Case item.Name
          Case "DESTINATION"
            Destination = item.Value
          Case "FILENAME"
            FileName = item.Value
          Case "DATA"
            Data = item.Value
          Case "DELETEBEFOREOVERWRITE"
            DeleteBeforeOverwrite = CType(item.Value, Boolean)
          Case "IGNOREERRORS"
            IgnoreErrors = CType(item.Value, Boolean)
        End Select
      Next
      Return l_GLBReturnCode
    End Function
    ''' <summary>
    ''' Returns 0 when the file is written or skipped. Returns -100 when the file already exists and
    ''' neither DeleteBeforeOverwrite nor IgnoreErrors is set. DeleteBeforeOverwrite deletes nothing
    ''' first; File.WriteAllText replaces the contents of an existing file on its own.
    ''' </summary>
    Public Overrides Function Execute() As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode = New WellaVan.GLBReturnCode
      OnCommandExecuteStart()
      '//============================================================================================
      Dim l_DestinationParsed As String = ParseVariable(Destination, Variables)
      Dim l_FileNameParsed As String = ParseVariable(FileName, Variables)
      Dim l_DataParsed As String = ParseVariable(Data, Variables)
      '//============================================================================================
      Dim l_FileExists As Boolean = False
      If IO.File.Exists(IO.Path.Combine(l_DestinationParsed, l_FileNameParsed)) = True Then
        If DeleteBeforeOverwrite = False Then
          If IgnoreErrors = False Then
            l_GLBReturnCode.ReturnCode = -100
            l_GLBReturnCode.ReturnInfo = String.Format("Destination file already exists ({0})", l_DestinationParsed)
            OnNotify(l_GLBReturnCode.ReturnInfo)
          Else
            l_FileExists = True
          End If
        End If
      End If
      ' Runs whenever the folder is missing, before the return code is looked at, so the folder
      ' can appear even when the write is then skipped.
      If IO.Directory.Exists(l_DestinationParsed) = False Then
        IO.Directory.CreateDirectory(l_DestinationParsed)
      End If
      If l_FileExists = False Then
        ' The file is written only while ReturnCode is still 0 and l_FileExists is False, which is
        ' how the existing-file check above stops the write.
        If l_GLBReturnCode.ReturnCode = 0 Then
          Try
            IO.File.WriteAllText(IO.Path.Combine(l_DestinationParsed, l_FileNameParsed), l_DataParsed)
          Catch ex As Exception When IgnoreErrors
          End Try
          ' This check only chooses the message and leaves the return code unchanged. Without
          ' IgnoreErrors, an exception from WriteAllText leaves Execute before OnCommandExecuteFinished.
          If IO.File.Exists(IO.Path.Combine(l_DestinationParsed, l_FileNameParsed)) = True Then
            OnNotify(String.Format("File <{0}> created at <{1}>", l_FileNameParsed, IO.Path.GetFullPath(l_DestinationParsed)))
          Else
            OnNotify(String.Format("File <{0}> NOT created at <{1}>", l_FileNameParsed, IO.Path.GetFullPath(l_DestinationParsed)))
          End If
        End If
      End If
      '//============================================================================================
      OnCommandExecuteFinished(l_GLBReturnCode)
      Return l_GLBReturnCode
    End Function

    Public Overrides Function GetSyntax(ByRef pSyntax As String) As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode As New WellaVan.GLBReturnCode
      pSyntax = "CREATEFILE|@|DESTINATION=<DestinationPath>|@|FILENAME=<FileName>|@|DATA=<data>|@|DELETEBEFOREOVERWRITE=<DeleteBeforeOverwrite>|@|IGNOREERRORS=<IgnoreErrors>"
      Return l_GLBReturnCode
    End Function

    ''' <summary>
    ''' Appends to whatever pCommandLine already holds instead of replacing it. Empty strings and
    ''' False flags are left out, and the VB &lt;&gt; operator treats Nothing like an empty string.
    ''' Example: FileName "a.txt" with nothing else set gives "CREATEFILE|@|FILENAME=a.txt".
    ''' </summary>
    Public Overrides Function GetCommandLine(ByRef pCommandLine As String) As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode As New WellaVan.GLBReturnCode
      pCommandLine += "CREATEFILE|@|"
      If Destination <> String.Empty Then
        pCommandLine += $"DESTINATION={Destination}|@|"
      End If
      If FileName <> String.Empty Then
        pCommandLine += $"FILENAME={FileName}|@|"
      End If
      If Data <> String.Empty Then
        ' Line breaks are escaped so the data stays on one line. Because vbCr is replaced first,
        ' "x" followed by CR LF and "y" comes out as "x[$CR][$LF]y".
        Dim l_DataRepl As String = Data
        l_DataRepl = l_DataRepl.Replace(vbCr, "[$CR]")
        l_DataRepl = l_DataRepl.Replace(vbLf, "[$LF]")
        l_DataRepl = l_DataRepl.Replace(vbCrLf, "[$CRLF]")

        pCommandLine += $"DATA={l_DataRepl}|@|"
      End If
      If DeleteBeforeOverwrite = True Then
        pCommandLine += $"DELETEBEFOREOVERWRITE={DeleteBeforeOverwrite}|@|"
      End If
      If IgnoreErrors = True Then
        pCommandLine += $"IGNOREERRORS={IgnoreErrors}|@|"
      End If

      ' Each part is written with a trailing |@|, so the last separator is cut here. A command
      ' with no parameters set is reduced from "DELETEFOLDER|@|" to "DELETEFOLDER".
      If pCommandLine.EndsWith("|@|") Then
        pCommandLine = pCommandLine.Substring(0, pCommandLine.Length - 3)
      End If
      Return l_GLBReturnCode
    End Function

  End Class

  Public Class TBASScriptCommandDeleteFolderType
    Inherits TBASScriptCommandType
#Region "Properties"
    Public Property Path As String
    Public Property Recursive As Boolean
    Public Property IgnoreErrors As Boolean
#End Region
    ''' <summary>
    ''' Maps PATH, RECURSIVE and IGNOREERRORS the same way CREATEFILE's Fill does, with the same
    ''' CType rule for the flags.
    ''' </summary>
    Public Overrides Function Fill() As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode = New WellaVan.GLBReturnCode
      For Each item In Parameters
        Select Case item.Name
          Case "PATH"
            Path = item.Value
          Case "RECURSIVE"
            Recursive = CType(item.Value, Boolean)
          Case "IGNOREERRORS"
            IgnoreErrors = CType(item.Value, Boolean)
        End Select
      Next
      Return l_GLBReturnCode
    End Function
    ''' <summary>
    ''' A missing folder gives -100 unless IgnoreErrors is set. With IgnoreErrors, l_PathExists is
    ''' set True, which only means "skip": nothing is deleted, no message is sent, and the result
    ''' stays 0.
    ''' </summary>
    Public Overrides Function Execute() As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode = New WellaVan.GLBReturnCode
      OnCommandExecuteStart()
      '//============================================================================================
      Dim l_PathParsed As String = ParseVariable(Path, Variables)
      '//============================================================================================
      Dim l_PathExists As Boolean = False
      If IO.Directory.Exists(l_PathParsed) = False Then
        If IgnoreErrors = False Then
          l_GLBReturnCode.ReturnCode = -100
          l_GLBReturnCode.ReturnInfo = "Path does not exists"
          OnNotify(l_GLBReturnCode.ReturnInfo)
        Else
          l_PathExists = True
        End If
      End If
      If l_PathExists = False Then
        If l_GLBReturnCode.ReturnCode = 0 Then
          ' With Recursive False, Directory.Delete throws IOException on a non-empty folder, and
          ' that exception is not turned into a return code. With IgnoreErrors set it is caught, and
          ' the folder is reported as not deleted.
          Try
            IO.Directory.Delete(l_PathParsed, Recursive)
          Catch ex As Exception When IgnoreErrors
          End Try
          ' The message is chosen by checking the disk after the call. The return code stays 0
          ' whichever message is sent.
          If IO.Directory.Exists(l_PathParsed) = False Then
            OnNotify($"Folder <{l_PathParsed}> deleted")
          Else
            OnNotify($"Folder <{l_PathParsed}> NOT deleted")
          End If
        End If
      End If
      '//============================================================================================
      OnCommandExecuteFinished(l_GLBReturnCode)
      Return l_GLBReturnCode
    End Function

    Public Overrides Function GetSyntax(ByRef pSyntax As String) As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode As New WellaVan.GLBReturnCode
      pSyntax = "DELETEFOLDER|@|PATH=<Path>|@|RECURSIVE=<Recursive>|@|IGNOREERRORS=<IgnoreErrors>"
      Return l_GLBReturnCode
    End Function

    ''' <summary>
    ''' Example: Path "tmp" with Recursive True gives "DELETEFOLDER|@|PATH=tmp|@|RECURSIVE=True".
    ''' String interpolation writes the flag as True.
    ''' </summary>
    Public Overrides Function GetCommandLine(ByRef pCommandLine As String) As WellaVan.GLBReturnCode
      Dim l_GLBReturnCode As New WellaVan.GLBReturnCode
      pCommandLine += "DELETEFOLDER|@|"
      If Path <> String.Empty Then
        pCommandLine += $"PATH={Path}|@|"
      End If
      If Recursive = True Then
        pCommandLine += $"RECURSIVE={Recursive}|@|"
      End If
      If IgnoreErrors = True Then
        pCommandLine += $"IGNOREERRORS={IgnoreErrors}|@|"
      End If

      If pCommandLine.EndsWith("|@|") Then
        pCommandLine = pCommandLine.Substring(0, pCommandLine.Length - 3)
      End If
      Return l_GLBReturnCode
    End Function
  End Class

End Namespace
