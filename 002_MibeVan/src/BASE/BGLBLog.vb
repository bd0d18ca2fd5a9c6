' Keeps application log entries both in a bounded shared in-memory collection and in a
' "GLBLog.lxd" table, and reads them back from that table. Each LogDebug, LogTrace,
' LogInformation, LogWarning and LogError overload fills a GLBLog with a type code and passes it
' to SetGLBLog. SetGLBLog updates shared counters, trims and appends the in-memory collection,
' then checks the BGLBSetting flag for that type before it writes the row under the next free id.
' When the table cannot be written, it reports to the Windows event log instead, and shows a
' message box if that also fails. The readers walk index Idx0 with the same table helpers and map
' rows back through FillTypeShared, while FillRecordShared maps entries into rows for writing.
Option Strict Off
Imports System.Convert
Imports WellaVan
Imports LyGLB00D

Namespace BASE
Public Class BGLBLog
    Inherits CORE.GLBSharedCore

    ''' <summary>
    ''' Shared in-memory history of the most recent entries. SetGLBLog appends every entry here,
    ''' even when the type's setting stops it from being written to the table.
    ''' </summary>
    Public Shared property TGLBLogColl As New GLBLogColl
    
    ''' <summary>
    ''' Threshold that SetGLBLog checks before it appends. Because trimming runs before the Add, the
    ''' collection can hold one entry more than this value.
    ''' </summary>
    Public Shared property MaximumLogEntries As Integer = 100
    ''' <summary>
    ''' Last entry handed to SetGLBLog. It is replaced on every call, whether or not that entry was
    ''' written to the table.
    ''' </summary>
    Public Shared property CurrentGLBLog As New GLBLog
#Region "Log"
    ''' <summary>
    ''' Builds a DEBUG entry stamped with the current time and this machine's name. SetGLBLog writes
    ''' it only when BGLBSetting.LogDebug is on, and the function returns SetGLBLog's status code.
    ''' </summary>
    Public Shared Function LogDebug(
        ByVal pDomainUid As String,
        ByVal pUserId As Long,
        ByVal pMessage As String,
        ByVal pPosition As String,
        ByRef pException As GLBExceptionBase) As Short
        Try
            Dim lGLBLog = New GLBLog()

            lGLBLog.fldLogTypeCd = "DEBUG"
            lGLBLog.fldDomainUid = pDomainUid
            lGLBLog.fldUserId = pUserId
            lGLBLog.fldLocation = Environment.MachineName
            lGLBLog.fldLogCreatedDt = Now
            lGLBLog.fldLogMessage = pMessage
            lGLBLog.fldLogInnerException = String.Empty
            lGLBLog.fldLogSource = String.Empty
            lGLBLog.fldLogStackTrace = String.Empty
            lGLBLog.fldLogPosition = pPosition
            lGLBLog.fldLogInfo = String.Empty

            ' The unfilled fields are set to empty strings here, so SetGLBLog's check for an empty
            ' fldLogInfo swaps in the assembly name before the row is stored.
            Return SetGLBLog(lGLBLog, pException)
        Catch ex As Exception
            pException = New GLBExceptionBase(ex)
        End Try
    End Function
    ''' <summary>
    ''' Writes a log entry with log type TRACE.
    ''' </summary>
    ''' <param name="pMessage">Logging message.</param>
    ''' <param name="pPosition">Process location.</param>
    ''' <param name="pTraceTypeCd">Type of tracing.</param>
    ''' <param name="pException">Exception that can be returned.</param>
    Public Shared Function LogTrace(
        ByVal pDomainUid As String,
        ByVal pUserId As Long,
        ByVal pMessage As String,
        ByVal pPosition As String,
        ByVal pTraceTypeCd As String,
        ByRef pException As GLBExceptionBase) As Short
        Try
            Dim lLog = New GLBLog()

            lLog.fldLogTypeCd = "TRACE"
            lLog.fldDomainUid = pDomainUid
            lLog.fldUserId = pUserId
            lLog.fldLocation = Environment.MachineName
            lLog.fldLogCreatedDt = Now
            ' The trace type is left-padded into a 15-character column so messages line up. For
            ' example, "SQL" becomes "SQL" followed by 12 spaces and then " - message". A code
            ' longer than 15 characters is kept whole and not cut.
            lLog.fldLogMessage = pTraceTypeCd.PadRight(15) & " - " & pMessage
            lLog.fldLogInnerException = String.Empty
            lLog.fldLogSource = String.Empty
            lLog.fldLogStackTrace = String.Empty
            lLog.fldLogPosition = pPosition
            lLog.fldLogInfo = String.Empty

            Return SetGLBLog(lLog, pException)
        Catch ex As Exception
            pException = New GLBExceptionBase(ex)
        End Try
    End Function
    ''' <summary>
    ''' Same shape as LogDebug, but with type INFORMATION. The entry is written only when
    ''' BGLBSetting.LogInformation is on, and Clear uses this function to record that the log was
    ''' cleared.
    ''' </summary>
    Public Shared Function LogInformation(
        ByVal pDomainUid As String,
        ByVal pUserId As Long,
        ByVal pMessage As String,
        ByVal pPosition As String,
        ByRef pException As GLBExceptionBase) As Short
        Try
            Dim lLog = New GLBLog()

            lLog.fldLogTypeCd = "INFORMATION"
            lLog.fldDomainUid = pDomainUid
            lLog.fldUserId = pUserId
            lLog.fldLocation = Environment.MachineName
            lLog.fldLogCreatedDt = Now
            lLog.fldLogMessage = pMessage
            lLog.fldLogInnerException = String.Empty
            lLog.fldLogSource = String.Empty
            lLog.fldLogStackTrace = String.Empty
            lLog.fldLogPosition = pPosition
            lLog.fldLogInfo = String.Empty

            Return SetGLBLog(lLog, pException)
        Catch ex As Exception
            pException = New GLBExceptionBase(ex)
        End Try
    End Function
    ''' <summary>
    ''' Same shape as LogDebug, but with type WARNING. The entry is counted in GLBLog.CountWarning
    ''' and written only when BGLBSetting.LogWarning is on.
    ''' </summary>
    Public Shared Function LogWarning(
        ByVal pDomainUid As String,
        ByVal pUserId As Long,
        ByVal pMessage As String,
        ByVal pPosition As String,
        ByRef pException As GLBExceptionBase) As Short
        Try
            Dim lGLBLog = New GLBLog()

            lGLBLog.fldLogTypeCd = "WARNING"
            lGLBLog.fldDomainUid = pDomainUid
            lGLBLog.fldUserId = pUserId
            lGLBLog.fldLocation = Environment.MachineName
            lGLBLog.fldLogCreatedDt = Now
            lGLBLog.fldLogMessage = pMessage
            lGLBLog.fldLogInnerException = String.Empty
            lGLBLog.fldLogSource = String.Empty
            lGLBLog.fldLogStackTrace = String.Empty
            lGLBLog.fldLogPosition = pPosition
            lGLBLog.fldLogInfo = String.Empty

            Return SetGLBLog(lGLBLog, pException)
        Catch ex As Exception
            pException = New GLBExceptionBase(ex)
        End Try
    End Function
    ''' <summary>
    ''' Passes an already built GLBExceptionBase directly to SetGLBLog and adds no domain, user or
    ''' position of its own.
    ''' </summary>
    Public Shared Function LogError(ByVal pLogException As GLBExceptionBase, ByRef pException As GLBExceptionBase) As Short
        'set the exception using local code
        Try
            Return SetGLBLog(pLogException, pException)
        Catch Ex As Exception
            pException = New GLBExceptionBase(Ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds the entry only from the exception through the GLBLog(Exception) constructor, and then
    ''' stores it through SetGLBLog.
    ''' </summary>
    Public Shared Function LogError(
         ByVal pDomainUid As String,
         ByVal pUserId As Long,
         ByVal pLogException As Exception,
         ByVal pPosition As String,
         ByRef pException As GLBExceptionBase) As Short
        'set the exception using local code
        Try
            Dim lLog = New GLBLog(pLogException)
            Return SetGLBLog(lLog, pException)
        Catch Ex As Exception
            pException = New GLBExceptionBase(Ex)
        End Try
    End Function
    ''' <summary>
    ''' Same as the overload above without domain, user and position, because the entry is built
    ''' only from the exception.
    ''' </summary>
    Public Shared Function LogError(ByVal pLogException As Exception, ByRef pException As GLBExceptionBase) As Short
        'set the exception using local code
        Try
            Dim lLog = New GLBLog(pLogException)
            Return SetGLBLog(lLog, pException)
        Catch Ex As Exception
            pException = New GLBExceptionBase(Ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds an EXCEPTION entry from plain text with a caller-supplied location rather than the
    ''' machine name. Fields not set here keep what the GLBLog constructor gives them.
    ''' </summary>
    Public Shared Function LogError(ByVal pDomainUid As String, ByVal pMessage As String, ByVal pLocation As String, ByVal pPosition As String, ByRef pException As GLBExceptionBase) As Short
        'set the exception using local code
        Try
            Dim lGLBLog = New GLBLog()

            lGLBLog.fldDomainUid = pDomainUid
            lGLBLog.fldLogTypeCd = "EXCEPTION"
            lGLBLog.fldLocation = pLocation
            lGLBLog.fldLogMessage = pMessage
            lGLBLog.fldLogPosition = pPosition

            Return SetGLBLog(lGLBLog, pException)
        Catch Ex As Exception
            pException = New GLBExceptionBase(Ex)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Empties only the shared in-memory collection and leaves the table rows untouched. The
    ''' LogInformation call that follows adds one new entry, so the collection holds one item
    ''' afterwards.
    ''' </summary>
    Public Shared Function Clear(ByVal pUserId As Long, ByVal pPosition As String, ByRef pException As GLBExceptionBase) As Short
        TGLBLogColl.Clear()
        LogInformation(DomainInfo.DomainUid, pUserId, "Log messages cleared", pPosition, pException)
    End Function
#Region "Get Log"
    ''' <summary>
    ''' Reads up to pCount rows from the start of the log table in Idx0 order and appends them to
    ''' pTGLBLogColl. Entries already in that collection are kept.
    ''' </summary>
    Public Shared Function GetGLBLogColl(ByVal pCount As Integer,
                                    ByRef pTGLBLogColl As GLBLogColl,
                                    ByRef pException As GLBExceptionBase) As Short
        Dim lResult As Short = 0
        Dim lCount As Integer
        Dim lFileName As String
        Dim lBGLBLogRecord As New tblGLBLOG
        Dim lTGLBLog As GLBLog = Nothing
        ' Clamps the request to the range 1 to 1000. For example, 0 becomes 1000, 5000 becomes
        ' 1000 and 250 stays 250.
        If pCount > 1000 Or pCount <= 0 Then pCount = 1000
        Try
            lFileName = "GLBLog.lxd"
            ' Opens the domain's log table for the current client. A nonzero result or a missing
            ' record object sends the function to the -1 branch.
            lResult = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, lFileName, lBGLBLogRecord, GLBDomainInfo.GetClientId(), pException)
            If lResult = 0 AndAlso Not lBGLBLogRecord Is Nothing Then
                ' A zero key together with btrGetFirst positions the cursor on the lowest log id.
                lBGLBLogRecord.Keys.Idx0.sgm00_LogId = 0
                lResult = lBGLBLogRecord.btrGetFirst(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                ' The loop stops at the first nonzero cursor status or when pCount rows have been
                ' read. When fewer rows exist than were asked for, the function returns the
                ' nonzero status that ended the walk, not 0.
                Do While lResult = 0 And lCount < pCount
                    lTGLBLog = New GLBLog
                    lTGLBLog = FillTypeShared(lBGLBLogRecord, pException)
                    pTGLBLogColl.Add(lTGLBLog)

                    lResult = lBGLBLogRecord.btrGetNext(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                    lCount += 1
                Loop
            Else
                ' Any failure to open the table is reported as -1, and the code from GetTable is
                ' not passed back.
                lResult = -1
            End If
        Catch Ex As Exception
            pException = New GLBExceptionBase(Ex)
        End Try
        ' The result is the last cursor status, or 0 when the loop stopped because the count was
        ' reached.
        Return lResult
    End Function
    ''' <summary>
    ''' Mirror of GetGLBLogColl that starts at the last row and walks backwards, so the newest ids
    ''' come first. It uses the same 1 to 1000 clamp and the same rules for the return value.
    ''' </summary>
    Public Shared Function GetGLBLogCollReversed(ByVal pCount As Integer,
                                ByRef pTGLBLogColl As GLBLogColl,
                                ByRef pException As GLBExceptionBase) As Short
        Dim lResult As Short = 0
        Dim lCount As Integer
        Dim lFileName As String
        Dim lBGLBLogRecord As New tblGLBLOG
        Dim lTGLBLog As GLBLog = Nothing
        If pCount > 1000 Or pCount <= 0 Then pCount = 1000
        Try
            lFileName = "GLBLog.lxd"
            lResult = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, lFileName, lBGLBLogRecord, GLBDomainInfo.GetClientId(), pException)
            If lResult = 0 AndAlso Not lBGLBLogRecord Is Nothing Then
                lBGLBLogRecord.Keys.Idx0.sgm00_LogId = 0
                ' btrGetLast followed by btrGetPrevious gives descending id order. For example,
                ' with ids 1 to 5 and pCount 3, the rows come back as 5, 4, 3.
                lResult = lBGLBLogRecord.btrGetLast(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                Do While lResult = 0 And lCount < pCount
                    lTGLBLog = New GLBLog
                    lTGLBLog = FillTypeShared(lBGLBLogRecord, pException)
                    pTGLBLogColl.Add(lTGLBLog)

                    lResult = lBGLBLogRecord.btrGetPrevious(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                    lCount += 1
                Loop
            Else
                lResult = -1
            End If
        Catch Ex As Exception
            pException = New GLBExceptionBase(Ex)
        End Try
        Return lResult
    End Function
    ''' <summary>
    ''' Looks up the single row whose log id equals pLogId. It returns the lookup's status and fills
    ''' pTGLBLog only when that status is 0.
    ''' </summary>
    Public Shared Function GetGLBLog(ByVal pLogId As Long,
                                    ByRef pTGLBLog As GLBLog,
                                    ByRef pException As GLBExceptionBase) As Short

        Dim lResult As Short = 0
        Dim lFileName As String
        Dim lBGLBLogRecord As New tblGLBLOG
        Dim lTGLBLog As GLBLog = Nothing
        Try
            lFileName = "GLBLog.lxd"
            lResult = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, lFileName, lBGLBLogRecord, GLBDomainInfo.GetClientId(), pException)
            If lResult = 0 AndAlso Not lBGLBLogRecord Is Nothing Then
                ' The key is set to the requested id before btrGetEqual, because the lookup
                ' matches on the key buffer.
                lBGLBLogRecord.Keys.Idx0.sgm00_LogId = pLogId
                lResult = lBGLBLogRecord.btrGetEqual(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                If lResult = 0 Then
                    ' On any nonzero lookup status, pTGLBLog keeps the value the caller passed in.
                    pTGLBLog = FillTypeShared(lBGLBLogRecord, pException)
                End If
            Else
                ' -1 means the table could not be opened, as distinct from a failed lookup status.
                lResult = -1
            End If
        Catch Ex As Exception
            pException = New GLBExceptionBase(Ex)
        End Try
        Return lResult
    End Function
#End Region
#Region "Set Log"
    ''' <summary>
    ''' Turns a raw exception into a GLBLog and stores it through the GLBLog overload. It returns
    ''' that overload's status, or -1 if building or storing throws.
    ''' </summary>
    Public Shared Function SetGLBLog(ByVal pEx As Exception, ByRef pException As GLBExceptionBase) As Short
        Dim result As Short = 0
        ' The position string records which step was running when an exception occurred. "1.0"
        ' means building the entry and "2.0" means storing it, and the value is passed into the
        ' GLBExceptionBase created in the Catch block.
        Dim lPosition As String = "?.?"
        Try
            lPosition = "1.0"
            Dim lGLBLog = New GLBLog(pEx)

            lPosition = "2.0"
            result = SetGLBLog(lGLBLog, pException)

        Catch Ex As Exception
            ' The failure is wrapped with this method's name and the step position, and then
            ' handed to SetGLBLog so the logging failure is itself logged.
            Dim FirstException = New GLBExceptionBase(Ex, System.Reflection.MethodBase.GetCurrentMethod.Name.ToString, lPosition)
            SetGLBLog(FirstException, pException)
            result = -1
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Central writer used by every Log function. It always records the entry in memory and in the
    ''' counters, and it writes to the table only when the setting for that type is on. A zero
    ''' return means the entry was written, or was skipped by its setting. Other values are table
    ''' status codes.
    ''' </summary>
    Public Shared Function SetGLBLog(ByVal pTGLBLog As GLBLog,
                                    ByRef pException As GLBExceptionBase
                                   ) As Short
        Dim lResult As Short
        Dim lFileName As String
        Dim lBGLBLogRecord As New tblGLBLOG
        Dim lEventLogMessage As String, lEventLogSource As String
        Try
            ' CountTotal is raised before anything else, so it includes entries that are later
            ' skipped by a setting or that fail to write.
            GLBLog.CountTotal += 1
            ' Drops the oldest entries from the front. For example, with MaximumLogEntries at 100
            ' and 101 items held, one item is removed and the new one is added, which leaves 101
            ' again.
            Do While TGLBLogColl.Count > MaximumLogEntries
                TGLBLogColl.RemoveAt(0)
            Loop
            TGLBLogColl.Add(pTGLBLog)
            ' The assignment comes after the Add, so CurrentGLBLog always matches the last item of
            ' TGLBLogColl.
            CurrentGLBLog = pTGLBLog
            ' Counters are raised before the setting check, so an entry is counted and kept in
            ' memory even when it is not written to the table. When a setting is off, Exit
            ' Function returns lResult, which is still 0.
            Select Case pTGLBLog.fldLogTypeCd
                Case "EXCEPTION"
                    GLBLog.CountException += 1
                    If Not BGLBSetting.LogException Then Exit Function
                Case "WARNING"
                    GLBLog.CountWarning += 1
                    If Not BGLBSetting.LogWarning Then Exit Function
                Case "INFORMATION"
                    GLBLog.CountInformation += 1
                    If Not BGLBSetting.LogInformation Then Exit Function
                Case "MESSAGE"
                    GLBLog.CountMessage += 1
                    If Not BGLBSetting.LogMessag Then Exit Function
                Case "TRACE"
                    GLBLog.CountTrace += 1
                    If Not BGLBSetting.LogTrace Then Exit Function
                Case "DEBUG"
                    GLBLog.CountDebug += 1
                    If Not BGLBSetting.LogDebug Then Exit Function
                Case "TRANSLATION"
                    GLBLog.CountTranslation += 1
                    If Not BGLBSetting.LogTranslation Then Exit Function
                Case Else
                    GLBLog.CountUndefined += 1
                    If Not BGLBSetting.LogUndefined Then Exit Function
            End Select
            If Not pTGLBLog Is Nothing Then
                lFileName = "GLBLog.lxd"
                ' The table is opened again on every write, using the same domain and client id as
                ' the readers.
                lResult = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, lFileName, lBGLBLogRecord, GLBDomainInfo.GetClientId(), pException)
                If lResult = 0 AndAlso Not lBGLBLogRecord Is Nothing Then
                    lBGLBLogRecord.Keys.Idx0.sgm00_LogId = 0
                    ' The new id is one above the highest id in Idx0. For example, if the last row
                    ' is 41, the new entry gets 42. An empty table, or any nonzero status from
                    ' btrGetLast, gives 1.
                    lResult = lBGLBLogRecord.btrGetLast(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                    If lResult = 0 Then
                        pTGLBLog.fldLogId = lBGLBLogRecord.fldLogId + 1
                    Else
                        pTGLBLog.fldLogId = 1
                    End If

                    ' Checks whether a row with the chosen id already exists, to decide between
                    ' update and insert.
                    lBGLBLogRecord.Keys.Idx0.sgm00_LogId = pTGLBLog.fldLogId
                    lResult = lBGLBLogRecord.btrGetEqual(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                    ' An empty fldLogInfo is replaced by the running assembly's name, and this
                    ' happens on the entry object itself. The caller's GLBLog and the copy in
                    ' TGLBLogColl therefore show the same value.
                    If pTGLBLog.fldLogInfo = String.Empty Then pTGLBLog.fldLogInfo = My.Application.Info.AssemblyName

                    ' Status 0 means the id was found and the row is overwritten, while status 4
                    ' leads to an insert. Any other lookup status writes nothing and is returned
                    ' as lResult.
                    If lResult = 0 Then
                        FillRecordShared(pTGLBLog, lBGLBLogRecord, pException)
                        lResult = lBGLBLogRecord.btrUpdate(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                    ElseIf lResult = 4 Then
                        FillRecordShared(pTGLBLog, lBGLBLogRecord, pException)
                        lResult = lBGLBLogRecord.btrInsert(tblGLBLOG.KeyName.Idx0, GLBDomainInfo.GetClientId())
                    End If
                Else
                    ' Reached when the table could not be opened. The full entry is written to the
                    ' Windows event log as a warning with event id 1007, so the message is not
                    ' lost.
                    lEventLogSource = "LyGLB00B"
                    lEventLogMessage = "The logging function 'SetGLBLog' was unable to write a log message to the GLBLog table. The following information was recorded:" & Environment.NewLine & Environment.NewLine
                    lEventLogMessage = lEventLogMessage & "ReturnCode = " & CStr(lResult) & Environment.NewLine & Environment.NewLine
                    lEventLogMessage = lEventLogMessage & "LogMessage" & Environment.NewLine & pTGLBLog.fldLogMessage & Environment.NewLine & Environment.NewLine
                    lEventLogMessage = lEventLogMessage & "LogInnerException" & Environment.NewLine & pTGLBLog.fldLogInnerException & Environment.NewLine & Environment.NewLine
                    lEventLogMessage = lEventLogMessage & "LogSource" & Environment.NewLine & pTGLBLog.fldLogSource & Environment.NewLine & Environment.NewLine
                    lEventLogMessage = lEventLogMessage & "LogStackTrace" & Environment.NewLine & pTGLBLog.fldLogStackTrace & Environment.NewLine & Environment.NewLine
                    lEventLogMessage = lEventLogMessage & "LogInfo" & Environment.NewLine & pTGLBLog.fldLogInfo & Environment.NewLine & Environment.NewLine
                    Try
                        ' EventLog.WriteEntry needs the source name to be registered or
                        ' registrable on this machine. If that step throws, the message box in the
                        ' Catch block is used instead.
                        EventLog.WriteEntry(lEventLogSource, lEventLogMessage, EventLogEntryType.Warning, 1007)
                    Catch ex As Exception
                        ' MsgBox is modal and blocks this thread until the user dismisses it. It
                        ' repeats the event text so the details are still visible.
                        MsgBox(
                        "The system attempted to write to the EventLog but received the following exception: " &
                        ex.Message & Environment.NewLine & Environment.NewLine &
                        "EventSource=" & lEventLogSource & Environment.NewLine &
                        "Message=" & lEventLogMessage & Environment.NewLine &
                        "EventID=" & CStr(1007),
                        MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")
                        pException = New GLBExceptionBase(ex)
                    End Try
                End If
            Else
                ' The same event log report as above, but with event id 1006 and a message that
                ' says the table could not be found.
                lEventLogSource = "LyGLB00B"
                lEventLogMessage = "The logging function 'SetGLBLog' was unable to find the GLBLog table. The following information was recorded:" & Environment.NewLine & Environment.NewLine
                lEventLogMessage = lEventLogMessage & "ReturnCode = " & CStr(lResult) & Environment.NewLine & Environment.NewLine
                lEventLogMessage = lEventLogMessage & "LogMessage" & Environment.NewLine & pTGLBLog.fldLogMessage & Environment.NewLine & Environment.NewLine
                lEventLogMessage = lEventLogMessage & "LogInnerException" & Environment.NewLine & pTGLBLog.fldLogInnerException & Environment.NewLine & Environment.NewLine
                lEventLogMessage = lEventLogMessage & "LogSource" & Environment.NewLine & pTGLBLog.fldLogSource & Environment.NewLine & Environment.NewLine
                lEventLogMessage = lEventLogMessage & "LogStackTrace" & Environment.NewLine & pTGLBLog.fldLogStackTrace & Environment.NewLine & Environment.NewLine
                lEventLogMessage = lEventLogMessage & "LogInfo" & Environment.NewLine & pTGLBLog.fldLogInfo & Environment.NewLine & Environment.NewLine
                Try
                    ' Event id 1006 separates this branch from the 1007 and 1005 reports in the
                    ' event log.
                    EventLog.WriteEntry(lEventLogSource, lEventLogMessage, EventLogEntryType.Warning, 1006)
                Catch ex As Exception
                    MsgBox(
                    "The system attempted to write to the EventLog but received the following exception: " &
                    ex.Message & Environment.NewLine & Environment.NewLine &
                    "EventSource=" & lEventLogSource & Environment.NewLine &
                    "Message=" & lEventLogMessage & Environment.NewLine &
                    "EventID=" & CStr(1006),
                    MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")
                    pException = New GLBExceptionBase(ex)
                End Try
            End If
        Catch Ex As Exception
            ' An unexpected exception anywhere in the write is both returned through pException
            ' and reported to the event log as an Error with event id 1005.
            pException = New GLBExceptionBase(Ex)
            lEventLogSource = "LyGLB00B"
            lEventLogMessage = "The logging function 'SetGLBLog' was unable to write a log message to the GLBLog2 table an exception occurred: " & Environment.NewLine & Environment.NewLine
            lEventLogMessage = lEventLogMessage & "Message = " & Environment.NewLine & Ex.Message & Environment.NewLine & Environment.NewLine
            lEventLogMessage = lEventLogMessage & "InnerException = " & Environment.NewLine & If(Ex.InnerException Is Nothing, String.Empty, Ex.InnerException.Message) & Environment.NewLine & Environment.NewLine
            lEventLogMessage = lEventLogMessage & "Source = " & Environment.NewLine & Ex.Source & Environment.NewLine & Environment.NewLine
            lEventLogMessage = lEventLogMessage & "StackTrace = " & Environment.NewLine & Ex.StackTrace & Environment.NewLine & Environment.NewLine
            Try
                ' If writing this error to the event log also fails, pException is replaced with
                ' that second exception, so the caller sees the event log failure rather than the
                ' original one.
                EventLog.WriteEntry(lEventLogSource, lEventLogMessage, EventLogEntryType.Error, 1005)
            Catch lEventLogEx As Exception
                MsgBox(
                "The system attempted to write to the EventLog but received the following exception: " &
                lEventLogEx.Message & Environment.NewLine & Environment.NewLine &
                "EventSource=" & lEventLogSource & Environment.NewLine &
                "Message=" & lEventLogMessage & Environment.NewLine &
                "EventID=" & CStr(1005),
                MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")
                pException = New GLBExceptionBase(lEventLogEx)
            End Try

        End Try
        ' lResult is the final table status, 0 after a skipped write, or the value last set before
        ' an exception.
        Return lResult
    End Function

#End Region

    ''' <summary>
    ''' Copies one table row into a new GLBLog. Option Strict Off lets callers assign the
    ''' GLBTypeBase return value to GLBLog variables without a cast.
    ''' </summary>
    Protected Overloads Shared Function FillTypeShared(ByVal pDGLBLog As tblGLBLOG, ByRef pException As GLBExceptionBase) As GLBTypeBase
        Dim lTGLBLog = New GLBLog
        lTGLBLog.fldLogId = pDGLBLog.fldLogId
        lTGLBLog.fldLogTypeCd = pDGLBLog.fldLogTypeCd
        lTGLBLog.fldDomainUid = pDGLBLog.fldDomainUid
        lTGLBLog.fldUserId = pDGLBLog.fldUserId
        lTGLBLog.fldLocation = pDGLBLog.fldLocation
        lTGLBLog.fldLogCreatedDt = pDGLBLog.fldLogCreatedDt
        lTGLBLog.fldLogMessage = pDGLBLog.fldLogMessage
        lTGLBLog.fldLogInnerException = pDGLBLog.fldLogInnerException
        lTGLBLog.fldLogSource = pDGLBLog.fldLogSource
        lTGLBLog.fldLogStackTrace = pDGLBLog.fldLogStackTrace
        ' The row's fldLogCd column holds the entry's position text. This mapping must stay the
        ' reverse of the one in FillRecordShared.
        lTGLBLog.fldLogPosition = pDGLBLog.fldLogCd
        lTGLBLog.fldLogInfo = pDGLBLog.fldLogInfo
        lTGLBLog.fldDummy20 = pDGLBLog.fldDummy20
        Return lTGLBLog

    End Function
    ''' <summary>
    ''' Copies every GLBLog field into the row buffer before btrUpdate or btrInsert, including the
    ''' id that SetGLBLog already chose.
    ''' </summary>
    Protected Overloads Shared Sub FillRecordShared(ByVal pTGLBLog As GLBLog, ByRef pDGLBLog As tblGLBLOG, ByRef pException As GLBExceptionBase)
        pDGLBLog.fldLogId = pTGLBLog.fldLogId
        pDGLBLog.fldLogTypeCd = pTGLBLog.fldLogTypeCd
        pDGLBLog.fldDomainUid = pTGLBLog.fldDomainUid
        pDGLBLog.fldUserId = pTGLBLog.fldUserId
        pDGLBLog.fldLocation = pTGLBLog.fldLocation
        pDGLBLog.fldLogCreatedDt = pTGLBLog.fldLogCreatedDt
        pDGLBLog.fldLogMessage = pTGLBLog.fldLogMessage
        pDGLBLog.fldLogInnerException = pTGLBLog.fldLogInnerException
        pDGLBLog.fldLogSource = pTGLBLog.fldLogSource
        pDGLBLog.fldLogStackTrace = pTGLBLog.fldLogStackTrace
        ' The position is stored in the fldLogCd column, matching the mapping that FillTypeShared
        ' reads back.
        pDGLBLog.fldLogCd = pTGLBLog.fldLogPosition
        pDGLBLog.fldLogInfo = pTGLBLog.fldLogInfo
        pDGLBLog.fldDummy20 = pTGLBLog.fldDummy20
    End Sub
End Class
End Namespace
