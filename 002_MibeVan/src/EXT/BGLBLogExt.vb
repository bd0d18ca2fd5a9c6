' Records log entries of several kinds and reads them back from a table. Each Log* method fills a
' fresh TGLBLogExt with caller context, the machine name, the process-wide SessionUid and a type
' code, then passes it to SetGLBLog. SetGLBLog counts the entry on the shared TGLBLog, checks
' BGLBSetting to decide whether to persist it, writes either a tab-separated line to a local file
' or a row in GLBLog2.lxd, and keeps a shallow clone in the in-memory TGLBLogColl. The three Get
' methods read rows through FillTypeShared, the mirror of FillRecordShared, and failures come back
' through the ByRef pException.
Option Explicit On

Namespace EXT
   ''' <summary>
   ''' Class containing 
   ''' UltiLog methods
   ''' </summary>
   ''' <remarks></remarks>
   Public Class BGLBLogExt : Inherits MibeVan.BASE.BGLBLogBase

#Region "Attributes"
      ''' <summary>
      ''' Backing store for SessionUid. It starts empty so that the first read of the property
      ''' generates the value, and being Shared it then lasts for the lifetime of the process.
      ''' </summary>
      Private Shared pvSessionUid As String = String.Empty
      ''' <summary>
      ''' Shared record with two roles. The parameterless Log overloads fill and write it directly,
      ''' and SetGLBLog keeps every per-type counter on it. Replacing it through the TGLBLog setter
      ''' therefore also swaps the counters that SetGLBLog increments and ClearMemory resets.
      ''' </summary>
      Private Shared pvTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt
#End Region

#Region "Properties"

      ''' <summary>
      ''' The first read generates a GUID and caches it. Format "B" gives the brace-wrapped,
      ''' hyphenated form, so every entry written by one process carries the same braced identifier.
      ''' This lets entries from one run be grouped apart from entries of other runs or machines.
      ''' </summary>
      Public Shared ReadOnly Property SessionUid() As String
         Get
            If pvSessionUid = String.Empty Then
               pvSessionUid = System.Guid.NewGuid().ToString("B")
            End If
            Return pvSessionUid
         End Get
      End Property

      ''' <summary>
      ''' The setter replaces the shared instance outright, with no copying. Counters held on the
      ''' old instance are not carried over, so after a swap CountTotal and the other counters
      ''' continue from whatever the new instance holds.
      ''' </summary>
      Public Shared Property TGLBLog() As WellaVan.EXT.TGLBLogExt
         Get
            Return pvTGLBLog
         End Get
         Set(ByVal Value As WellaVan.EXT.TGLBLogExt)
            pvTGLBLog = Value
         End Set
      End Property
#End Region

#Region "Methods"

      ''' <summary>
      ''' Writes the shared TGLBLog as it stands, so callers set its fields first and then call
      ''' this. Because the same instance is reused, fields from an earlier call persist unless
      ''' overwritten. For example, after one call with fldTypeCd "ERROR", every later call is still
      ''' counted as ERROR. This overload has no exception parameter, so a failure is not reported
      ''' to the caller, and the result stays at its default of 0 if nothing was assigned.
      ''' </summary>
      Public Shared Overloads Function Log() As Short

         Dim lException As WellaVan.GLBExceptionBase = Nothing

         Try
            With TGLBLog
               .fldCreatedDt = Now
               .fldMachine = System.Environment.MachineName
               .fldSessionUid = SessionUid
               ' In VB, a Nothing string compares equal to String.Empty, so both an unset and an
               ' empty type code become "UNDEFINED". SetGLBLog then routes the entry to its Case
               ' Else branch, where it is counted in CountUndefined and gated by LogUndefined.
               If .fldTypeCd = String.Empty Then
                  .fldTypeCd = "UNDEFINED"
               End If
            End With

            ' The local lException is only a sink for SetGLBLog's ByRef argument. Whatever it
            ' receives is dropped when the method returns.
            Log = SetGLBLog(TGLBLog, lException)

         Catch ex As System.Exception

         End Try
      End Function

      ''' <summary>
      ''' Same stamping as the parameterless overload, but errors are returned to the caller through
      ''' pException. The caller must still fill TGLBLog's descriptive fields before calling.
      ''' </summary>
      Public Shared Overloads Function Log(ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            With TGLBLog
               .fldCreatedDt = Now
               .fldMachine = System.Environment.MachineName
               .fldSessionUid = SessionUid
               If .fldTypeCd = String.Empty Then
                  .fldTypeCd = "UNDEFINED"
               End If
            End With

            Log = SetGLBLog(TGLBLog, pException)

         Catch ex As System.Exception
            ' Wraps any failure from stamping or writing, so the caller sees it through pException
            ' rather than as a thrown exception.
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#Region "LogException"

      ''' <summary>
      ''' Builds an "ERROR" entry from an exception object rather than from a plain message. The
      ''' exception's inner exception, message, source and stack trace go into the Ex* fields.
      ''' pLogException must be non-null and must carry a Source and a StackTrace; an exception that
      ''' was never thrown has no stack trace. If either is missing, the call inside the Try fails,
      ''' pException receives that failure, and no entry is written or counted.
      ''' </summary>
      Public Shared Function LogException(ByVal pDomainUid As String, ByVal pUserId As Long, ByVal pExecutable As String, ByVal pClassName As String, ByVal pMethodName As String, ByVal pPosition As String, ByVal pMessage As String, ByVal pLogException As System.Exception, ByRef pException As WellaVan.GLBExceptionBase) As Short

         Try
            ' This is the only builder that passes pException to the TGLBLogExt constructor; the
            ' other Log* methods use the parameterless constructor.
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt(pException)

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               ' The inner exception is written with ToString, so its type, message and stack
               ' trace are all kept. Without an inner exception an empty string is stored instead
               ' of Nothing.
               .fldExInner = If(pLogException.InnerException Is Nothing, String.Empty, pLogException.InnerException.ToString)
               .fldExMessage = pLogException.Message.ToString
               .fldExSource = pLogException.Source.ToString
               .fldExStackTrace = pLogException.StackTrace.ToString
               .fldId = 0
               .fldInfo = String.Empty
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               ' Gets a default-constructed Guid rather than a generated one. Unlike
               ' fldSessionUid, this field does not distinguish individual entries.
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' Stored as "ERROR", not "EXCEPTION". Entries from this method are therefore
               ' counted in CountError and gated by BGLBSetting.LogError, not by LogException.
               .fldTypeCd = "ERROR"
               ' pUserId is a Long, but the field takes an Integer. CInt throws an
               ' OverflowException for values above 2,147,483,647; for example, 3,000,000,000
               ' fails here. The Catch turns that into pException and nothing is logged.
               .fldUserId = CInt(pUserId)
               .fldValue = String.Empty
            End With

            ' The result is the status returned by SetGLBLog. In table mode this is the status of
            ' the last table operation it ran; in file mode it is the default 0.
            LogException = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#End Region

#Region "LogError"

      ''' <summary>
      ''' Convenience overload that forwards to the full LogError with an empty pInfo. Its own Catch
      ''' only wraps failures in the forwarding call itself, because the full overload already
      ''' catches its own.
      ''' </summary>
      Public Overloads Shared Function LogError(ByVal pDomainUid As String, _
                                                ByVal pUserId As Long, _
                                                ByVal pExecutable As String, _
                                                ByVal pClassName As String, _
                                                ByVal pMethodName As String, _
                                                ByVal pPosition As String, _
                                                ByVal pMessage As String, _
                                                ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogError = LogError(pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
      ''' <summary>
      ''' Builds an "ERROR" entry from plain text. Every exception field is set to String.Empty
      ''' rather than left as Nothing, and pInfo carries any extra detail the caller supplies. This
      ''' pattern is repeated in each of the level-specific builders below, which differ only in
      ''' fldTypeCd and, for the statistic and translation kinds, in fldValue.
      ''' </summary>
      Public Overloads Shared Function LogError(ByVal pDomainUid As String, _
                                                ByVal pUserId As Long, _
                                                ByVal pExecutable As String, _
                                                ByVal pClassName As String, _
                                                ByVal pMethodName As String, _
                                                ByVal pPosition As String, _
                                                ByVal pMessage As String, _
                                                ByVal pInfo As String, _
                                                ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               ' Zero is only a placeholder. In table mode SetGLBLog replaces it with the next Id
               ' after the highest stored one, while in file mode it is left as is and is not
               ' written to the line.
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               ' The machine name is taken when the entry is built, not when it is written, so the
               ' entry names the computer that produced it.
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               .fldTypeCd = "ERROR"
               .fldUserId = CInt(pUserId)
               .fldValue = String.Empty
            End With

            ' Builders can exchange their type codes only if SetGLBLog's Select Case recognises
            ' the new value. An unrecognised code falls into Case Else and is counted as
            ' undefined.
            LogError = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#End Region

#Region "LogWarning"

      ''' <summary>
      ''' Forwards to the full LogWarning with an empty pInfo and returns its status unchanged.
      ''' </summary>
      Public Overloads Shared Function LogWarning(ByVal pDomainUid As String, _
                                                            ByVal pUserId As Long, _
                                                            ByVal pExecutable As String, _
                                                            ByVal pClassName As String, _
                                                            ByVal pMethodName As String, _
                                                            ByVal pPosition As String, _
                                                            ByVal pMessage As String, _
                                                            ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogWarning = LogWarning(pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

      ''' <summary>
      ''' Same record layout as LogError, but typed "WARNING". SetGLBLog therefore adds it to
      ''' CountWarning and persists it only when BGLBSetting.LogWarning is on.
      ''' </summary>
      Public Overloads Shared Function LogWarning(ByVal pDomainUid As String, _
                                                            ByVal pUserId As Long, _
                                                            ByVal pExecutable As String, _
                                                            ByVal pClassName As String, _
                                                            ByVal pMethodName As String, _
                                                            ByVal pPosition As String, _
                                                            ByVal pMessage As String, _
                                                            ByVal pInfo As String, _
                                                            ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' The exact uppercase spelling must match the Case label in SetGLBLog, because the
               ' Select compares strings as written.
               .fldTypeCd = "WARNING"
               .fldUserId = CInt(pUserId)
               .fldValue = String.Empty
            End With

            LogWarning = SetGLBLog(lTGLBLog, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#End Region

#Region "LogInformation"

      ''' <summary>
      ''' Forwards to the full LogInformation with an empty pInfo and returns its status unchanged.
      ''' </summary>
      Public Overloads Shared Function LogInformation(ByVal pDomainUid As String, _
                                                               ByVal pUserId As Long, _
                                                               ByVal pExecutable As String, _
                                                               ByVal pClassName As String, _
                                                               ByVal pMethodName As String, _
                                                               ByVal pPosition As String, _
                                                               ByVal pMessage As String, _
                                                               ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogInformation = LogInformation(pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

      ''' <summary>
      ''' Builds an "INFORMATION" entry. It is counted in CountInformation and persisted only when
      ''' BGLBSetting.LogInformation is on, although it is still added to the in-memory collection
      ''' either way.
      ''' </summary>
      Public Overloads Shared Function LogInformation(ByVal pDomainUid As String, _
                                                               ByVal pUserId As Long, _
                                                               ByVal pExecutable As String, _
                                                               ByVal pClassName As String, _
                                                               ByVal pMethodName As String, _
                                                               ByVal pPosition As String, _
                                                               ByVal pMessage As String, _
                                                               ByVal pInfo As String, _
                                                               ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' Whether this type reaches storage depends on the LogInformation setting, which
               ' SetGLBLog checks separately for each type.
               .fldTypeCd = "INFORMATION"
               .fldUserId = CInt(pUserId)
               .fldValue = String.Empty
            End With

            LogInformation = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#End Region

#Region "LogMessage"

      ''' <summary>
      ''' Forwards to the full LogMessage with an empty pInfo. ClearMemory also uses this overload
      ''' to record that the in-memory log was cleared.
      ''' </summary>
      Public Overloads Shared Function LogMessage(ByVal pDomainUid As String, _
                                                    ByVal pUserId As Long, _
                                                    ByVal pExecutable As String, _
                                                    ByVal pClassName As String, _
                                                    ByVal pMethodName As String, _
                                                    ByVal pPosition As String, _
                                                    ByVal pMessage As String, _
                                                    ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogMessage = LogMessage(pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
      ''' <summary>
      ''' Builds a "MESSAGE" entry. Persisting it is controlled by BGLBSetting.LogMessag, and it is
      ''' counted in CountMessage.
      ''' </summary>
      Public Overloads Shared Function LogMessage(ByVal pDomainUid As String, _
                                                    ByVal pUserId As Long, _
                                                    ByVal pExecutable As String, _
                                                    ByVal pClassName As String, _
                                                    ByVal pMethodName As String, _
                                                    ByVal pPosition As String, _
                                                    ByVal pMessage As String, _
                                                    ByVal pInfo As String, _
                                                    ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' Counted in CountMessage even when LogMessag is off, because SetGLBLog increments
               ' counters before it checks the setting.
               .fldTypeCd = "MESSAGE"
               .fldUserId = CInt(pUserId)
               .fldValue = String.Empty
            End With

            LogMessage = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#End Region

#Region "LogTrace"
      ''' <summary>
      ''' Forwards every argument, including pSubType, to the full LogTrace and supplies an empty
      ''' pInfo.
      ''' </summary>
      Public Overloads Shared Function LogTrace(ByVal pSubType As String, _
                                                      ByVal pDomainUid As String, _
                                                      ByVal pUserId As Long, _
                                                      ByVal pExecutable As String, _
                                                      ByVal pClassName As String, _
                                                      ByVal pMethodName As String, _
                                                      ByVal pPosition As String, _
                                                      ByVal pMessage As String, _
                                                      ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogTrace = LogTrace(pSubType, pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
      ''' <summary>
      ''' Builds a "TRACE" entry, which is counted in CountTrace and gated by BGLBSetting.LogTrace.
      ''' The record fields set here are the same ones the other builders set.
      ''' </summary>
      Public Overloads Shared Function LogTrace(ByVal pSubType As String, _
                                                      ByVal pDomainUid As String, _
                                                      ByVal pUserId As Long, _
                                                      ByVal pExecutable As String, _
                                                      ByVal pClassName As String, _
                                                      ByVal pMethodName As String, _
                                                      ByVal pPosition As String, _
                                                      ByVal pMessage As String, _
                                                      ByVal pInfo As String, _
                                                      ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' Trace entries are gated separately from debug entries, so each level can be
               ' switched on or off without affecting the other.
               .fldTypeCd = "TRACE"
               .fldUserId = CInt(pUserId)
               .fldValue = String.Empty
            End With

            LogTrace = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#End Region

#Region "LogDebug"

      ''' <summary>
      ''' Forwards to the full LogDebug with an empty pInfo and returns its status unchanged.
      ''' </summary>
      Public Overloads Shared Function LogDebug(ByVal pDomainUid As String, _
                                                      ByVal pUserId As Long, _
                                                      ByVal pExecutable As String, _
                                                      ByVal pClassName As String, _
                                                      ByVal pMethodName As String, _
                                                      ByVal pPosition As String, _
                                                      ByVal pMessage As String, _
                                                      ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogDebug = LogDebug(pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

      ''' <summary>
      ''' Builds a "DEBUG" entry, which is counted in CountDebug and persisted only when
      ''' BGLBSetting.LogDebug is on.
      ''' </summary>
      Public Overloads Shared Function LogDebug(ByVal pDomainUid As String, _
                                                      ByVal pUserId As Long, _
                                                      ByVal pExecutable As String, _
                                                      ByVal pClassName As String, _
                                                      ByVal pMethodName As String, _
                                                      ByVal pPosition As String, _
                                                      ByVal pMessage As String, _
                                                      ByVal pInfo As String, _
                                                      ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' Type code checked by SetGLBLog; it must stay identical to the "DEBUG" Case label
               ' there.
               .fldTypeCd = "DEBUG"
               .fldUserId = CInt(pUserId)
               .fldValue = String.Empty
            End With

            LogDebug = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

#End Region

#Region "LogStat"
      ''' <summary>
      ''' Unlike the other short overloads, this one keeps pValue and inserts String.Empty between
      ''' pMessage and pValue as the pInfo argument of the full overload. Keep the argument order
      ''' intact when editing, because both pInfo and pValue are plain strings and the compiler will
      ''' not catch a swap.
      ''' </summary>
      Public Overloads Shared Function LogStat(ByVal pDomainUid As String, _
                                                 ByVal pUserId As Long, _
                                                 ByVal pExecutable As String, _
                                                 ByVal pClassName As String, _
                                                 ByVal pMethodName As String, _
                                                 ByVal pPosition As String, _
                                                 ByVal pMessage As String, _
                                                 ByVal pValue As String, _
                                                 ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogStat = LogStat(pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pValue, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
      ''' <summary>
      ''' The only builders that fill fldValue from a parameter are the statistic and translation
      ''' methods; every other builder stores String.Empty there. Here pValue carries the measured
      ''' figure as text.
      ''' </summary>
      Public Overloads Shared Function LogStat(ByVal pDomainUid As String, _
                                               ByVal pUserId As Long, _
                                               ByVal pExecutable As String, _
                                               ByVal pClassName As String, _
                                               ByVal pMethodName As String, _
                                               ByVal pPosition As String, _
                                               ByVal pMessage As String, _
                                               ByVal pInfo As String, _
                                               ByVal pValue As String, _
                                               ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' STAT and STATTOTAL are counted separately (CountStat and CountStatTotal), but
               ' both are gated by the single BGLBSetting.LogStatistic switch, so turning it off
               ' stops both from being persisted.
               .fldTypeCd = "STAT"
               .fldUserId = CInt(pUserId)
               .fldValue = pValue
            End With

            LogStat = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
#End Region

#Region "LogStatTotal"
      ''' <summary>
      ''' Forwards to the full LogStatTotal with an empty pInfo and keeps pValue in place.
      ''' </summary>
      Public Overloads Shared Function LogStatTotal(ByVal pDomainUid As String, _
                                                              ByVal pUserId As Long, _
                                                              ByVal pExecutable As String, _
                                                              ByVal pClassName As String, _
                                                              ByVal pMethodName As String, _
                                                              ByVal pPosition As String, _
                                                              ByVal pMessage As String, _
                                                              ByVal pValue As String, _
                                                              ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            LogStatTotal = LogStatTotal(pDomainUid, pUserId, pExecutable, pClassName, pMethodName, pPosition, pMessage, String.Empty, pValue, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
      ''' <summary>
      ''' Same as the full LogStat except for the "STATTOTAL" type code, which lets totals be
      ''' counted apart from individual statistic entries.
      ''' </summary>
      Public Overloads Shared Function LogStatTotal(ByVal pDomainUid As String, _
                                         ByVal pUserId As Long, _
                                         ByVal pExecutable As String, _
                                         ByVal pClassName As String, _
                                         ByVal pMethodName As String, _
                                         ByVal pPosition As String, _
                                         ByVal pMessage As String, _
                                         ByVal pInfo As String, _
                                         ByVal pValue As String, _
                                         ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = pInfo
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               ' Tested in SetGLBLog before "STAT". Because Select Case compares whole strings,
               ' the order does not matter for matching; each code reaches its own branch.
               .fldTypeCd = "STATTOTAL"
               .fldUserId = CInt(pUserId)
               .fldValue = pValue
            End With

            LogStatTotal = SetGLBLog(lTGLBLog, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
#End Region

#Region "LogTranslation"
      ''' <summary>
      ''' Single overload with no pInfo parameter: fldInfo is always empty and pValue goes into
      ''' fldValue. The entry is counted in CountTranslation and gated by
      ''' BGLBSetting.LogTranslation.
      ''' </summary>
      Public Shared Function LogTranslation(ByVal pDomainUid As String, _
                                            ByVal pUserId As Long, _
                                            ByVal pExecutable As String, _
                                            ByVal pClassName As String, _
                                            ByVal pMethodName As String, _
                                            ByVal pPosition As String, _
                                            ByVal pMessage As String, _
                                            ByVal pValue As String, _
                                            ByRef pException As WellaVan.GLBExceptionBase) As Short
         Try
            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt

            With lTGLBLog
               .fldClassName = pClassName
               .fldCreatedDt = Now
               .fldDomainUid = pDomainUid
               .fldDummy200 = String.Empty
               .fldExInner = String.Empty
               .fldExMessage = String.Empty
               .fldExSource = String.Empty
               .fldExStackTrace = String.Empty
               .fldId = 0
               .fldInfo = String.Empty
               .fldExecutable = pExecutable
               .fldMachine = System.Environment.MachineName
               .fldMessage = pMessage
               .fldMethodName = pMethodName
               .fldPosition = pPosition
               .fldSessionUid = SessionUid
               .fldUniqueLocation = New System.Guid
               .fldFriendlyCode = 0
               .fldDummy_3 = String.Empty
               .fldTypeCd = "TRANSLATION"
               .fldUserId = CInt(pUserId)
               .fldValue = pValue
            End With

            LogTranslation = SetGLBLog(lTGLBLog, pException)
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function
#End Region

      ''' <summary>
      ''' Empties the in-memory entry collection and resets every counter on the shared TGLBLog to
      ''' zero, then writes a MESSAGE entry recording the clear. Because that entry goes through
      ''' SetGLBLog, the collection afterwards holds that one entry, and CountTotal and CountMessage
      ''' are each 1, not 0.
      ''' </summary>
      Public Shared Function ClearMemory(ByVal pUserId As Long, ByVal pPosition As String, ByRef pException As WellaVan.GLBExceptionBase) As Short
         ' Only the in-memory list is cleared; rows already written to GLBLog2.lxd or to the local
         ' file are untouched.
         MibeVan.BASE.BGLBLogBase.TGLBLogColl.Clear()

         TGLBLog.CountTotal = 0
         TGLBLog.CountUndefined = 0
         TGLBLog.CountException = 0
         TGLBLog.CountError = 0
         TGLBLog.CountWarning = 0
         TGLBLog.CountInformation = 0
         TGLBLog.CountMessage = 0
         TGLBLog.CountTrace = 0
         TGLBLog.CountDebug = 0
         TGLBLog.CountStatTotal = 0
         TGLBLog.CountStat = 0
         TGLBLog.CountTranslation = 0

         ' The entry assembly name is used as the executable and the current method name is passed
         ' in the class-name position. The message entry is added after the counters are zeroed,
         ' so it is the first thing counted in the new tally.
         LogMessage(WellaVan.DomainInfo.DomainUid, pUserId, Reflection.Assembly.GetEntryAssembly.GetName.Name, Reflection.MethodBase.GetCurrentMethod().Name, String.Empty, "On screen log messages cleared", pPosition, pException)
      End Function

      ''' <summary>
      ''' Appends up to pCount rows to pTGLBLogColl in ascending Id order, which is insertion order,
      ''' since SetGLBLog numbers new rows upward. The collection is appended to, not cleared, and
      ''' must already exist. The result is -1 if the table cannot be opened; otherwise it is the
      ''' status of the last read. When the table runs out before pCount is reached, that status is
      ''' the non-zero end-of-data code, not 0.
      ''' </summary>
      Public Shared Function GetGLBLogColl(ByVal pCount As Integer, ByRef pTGLBLogColl As WellaVan.EXT.TGLBLogCollExt, ByRef pException As WellaVan.GLBExceptionBase) As Short

         Dim lReccount As Integer
         Dim lTableName As String
         Dim lDGLBLog As LyGLB00D.tblGLBLOG2 = New LyGLB00D.tblGLBLOG2
         Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = Nothing

         ' Clamps the request to the range 1 to 1000. A count of 250 stays 250, while 0, -3 and
         ' 5000 all become 1000, so a non-positive count means "the maximum" rather than "none".
         If pCount > 1000 Or pCount <= 0 Then
            pCount = 1000
         End If

         Try

            lTableName = "GLBLog2.lxd"
            ' The domain uid is passed twice, and the client id comes from GLBDomainInfo. The same
            ' call opens the table in GetGLBLogCollReversed, GetGLBLog and SetGLBLog.
            GetGLBLogColl = MibeVan.CORE.GLBSharedCore.GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, lTableName, lDGLBLog, WellaVan.GLBDomainInfo.GetClientId, pException)
            If GetGLBLogColl = 0 AndAlso Not lDGLBLog Is Nothing Then
               ' Clearing the key segment before positioning resets the key buffer. The scan
               ' itself starts at the first record of the Id index.
               lDGLBLog.Keys.Idx0.sgm00_Id = Nothing
               GetGLBLogColl = lDGLBLog.btrGetFirst(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
               ' Stops on whichever comes first: a non-zero read status or pCount rows. For
               ' example, with three rows and pCount 10, three entries are added, the fourth read
               ' fails, and that failing status becomes the result.
               While GetGLBLogColl = 0 AndAlso lReccount < pCount
                  lTGLBLog = New WellaVan.EXT.TGLBLogExt
                  ' FillTypeShared builds its own new object, so the instance created on the line
                  ' above is replaced before use. Each added entry is a separate copy of the
                  ' current row.
                  lTGLBLog = CType(FillTypeShared(lDGLBLog, pException), WellaVan.EXT.TGLBLogExt)
                  pTGLBLogColl.Add(lTGLBLog)
                  GetGLBLogColl = lDGLBLog.btrGetNext(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
                  lReccount += 1
               End While
            Else
               ' -1 distinguishes "table could not be opened" from the read statuses returned when
               ' the table did open.
               GetGLBLogColl = -1
            End If
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

      ''' <summary>
      ''' Same as GetGLBLogColl but walks the Id index backwards, from the last row through the
      ''' previous ones. With upward-numbered Ids this returns the newest entries first, up to
      ''' pCount of them, with the same clamping to 1 to 1000 and the same return-code rules.
      ''' </summary>
      Public Shared Function GetGLBLogCollReversed(ByVal pCount As Integer, ByRef pTGLBLogColl As WellaVan.EXT.TGLBLogCollExt, ByRef pException As WellaVan.GLBExceptionBase) As Short

         Dim lReccount As Integer
         Dim lTableName As String
         Dim lDGLBLog As LyGLB00D.tblGLBLOG2 = New LyGLB00D.tblGLBLOG2
         Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = Nothing

         If pCount > 1000 Or pCount <= 0 Then
            pCount = 1000
         End If

         Try

            lTableName = "GLBLog2.lxd"
            GetGLBLogCollReversed = MibeVan.CORE.GLBSharedCore.GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, lTableName, lDGLBLog, WellaVan.GLBDomainInfo.GetClientId, pException)
            If GetGLBLogCollReversed = 0 AndAlso Not lDGLBLog Is Nothing Then
               lDGLBLog.Keys.Idx0.sgm00_Id = Nothing
               ' Starts from the highest Id, which is the most recently inserted row under
               ' SetGLBLog's numbering.
               GetGLBLogCollReversed = lDGLBLog.btrGetLast(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
               While GetGLBLogCollReversed = 0 AndAlso lReccount < pCount
                  lTGLBLog = New WellaVan.EXT.TGLBLogExt
                  lTGLBLog = CType(FillTypeShared(lDGLBLog, pException), WellaVan.EXT.TGLBLogExt)
                  pTGLBLogColl.Add(lTGLBLog)
                  GetGLBLogCollReversed = lDGLBLog.btrGetPrevious(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
                  lReccount += 1
               End While
            Else
               GetGLBLogCollReversed = -1
            End If
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

      ''' <summary>
      ''' Reads one row by its Id. On status 0 pTGLBLog is replaced with a new filled object. For
      ''' any other status pTGLBLog is left as the caller passed it and the status is returned. -1
      ''' means the table could not be opened.
      ''' </summary>
      Public Shared Function GetGLBLog(ByVal pLogId As Long, ByRef pTGLBLog As WellaVan.EXT.TGLBLogExt, ByRef pException As WellaVan.GLBExceptionBase) As Short
         Dim lTableName As String
         Dim lDGLBLog As LyGLB00D.tblGLBLOG2 = New LyGLB00D.tblGLBLOG2
         Try
            lTableName = "GLBLog2.lxd"
            GetGLBLog = MibeVan.CORE.GLBSharedCore.GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, lTableName, lDGLBLog, WellaVan.GLBDomainInfo.GetClientId, pException)
            If GetGLBLog = 0 AndAlso Not lDGLBLog Is Nothing Then
               ' Sets the Id as the lookup key for an exact-match read on the same index that the
               ' list methods walk.
               lDGLBLog.Keys.Idx0.sgm00_Id = pLogId
               GetGLBLog = lDGLBLog.btrGetEqual(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
               If GetGLBLog = 0 Then
                  pTGLBLog = CType(FillTypeShared(lDGLBLog, pException), WellaVan.EXT.TGLBLogExt)
               End If
            Else
               GetGLBLog = -1
            End If
         Catch ex As System.Exception
            pException = New WellaVan.GLBExceptionBase(ex)
         End Try
      End Function

      ''' <summary>
      ''' Logs an exception object by wrapping it in a record typed "EXCEPTION" and passing that to
      ''' the record overload. Apart from the type code and fldException, every field is left as the
      ''' TGLBLogExt constructor sets it. The entry is gated by BGLBSetting.LogException.
      ''' </summary>
      Public Overloads Shared Function SetGLBLog(ByVal pEx As System.Exception, ByRef pException As WellaVan.GLBExceptionBase) As Short

         ' Breadcrumb recording how far the method got. It starts as "?.?" and becomes "1.0" and
         ' then "2.0", and the value reached is passed with the exception built in the Catch, so
         ' the report shows which step failed.
         Dim lLocation As String = "?.?"

         Try
            lLocation = "1.0"

            Dim lTGLBLog As WellaVan.EXT.TGLBLogExt = New WellaVan.EXT.TGLBLogExt
            lTGLBLog.fldTypeCd = "EXCEPTION"
            lTGLBLog.fldException = pEx

            lLocation = "2.0"
            SetGLBLog = SetGLBLog(lTGLBLog, pException)

         Catch ex As System.Exception
            ' The failure is wrapped together with this method's name and the breadcrumb, passed
            ' to SetGLBLog again, and reported to the caller as -1.
            Dim lException As New WellaVan.GLBExceptionBase(ex, Reflection.MethodBase.GetCurrentMethod.Name.ToString, lLocation)

            SetGLBLog(lException, pException)
            SetGLBLog = -1
         End Try
      End Function

      ''' <summary>
      ''' Central writer used by every other logging method. It counts the entry by type, checks the
      ''' per-type setting, persists the entry to a file or the table depending on BGLBSetting.Mode,
      ''' and keeps a shallow clone in the bounded in-memory collection. When persisting fails it
      ''' falls back to the Windows event log and, failing that, a message box. Counting and the
      ''' in-memory copy happen even when the setting disables persistence.
      ''' </summary>
      Public Overloads Shared Function SetGLBLog(ByVal pTGLBLog As WellaVan.EXT.TGLBLogExt, ByRef pException As WellaVan.GLBExceptionBase) As Short
         Dim lTableName As String
         Dim lDGLBLog As LyGLB00D.tblGLBLOG2
         Dim lLogLog As Boolean = True
         Dim lTGLBLog As WellaVan.EXT.TGLBLogExt
         Dim lObject, lException As String

         Try

            ' Counters live on the shared TGLBLog, not on the entry being written. Every call adds
            ' 1 to CountTotal plus 1 to exactly one per-type counter, so the per-type counters
            ' always sum to CountTotal until someone assigns them directly.
            With TGLBLog
               .CountTotal += 1
               ' Comparison is case-sensitive and exact, so "error" or "Error " fall through to
               ' Case Else and are counted as undefined. lLogLog starts True and only a disabled
               ' setting turns it off.
               Select Case pTGLBLog.fldTypeCd
                  Case "EXCEPTION"
                     .CountException += 1
                     If BASE.BGLBSetting.LogException = False Then lLogLog = False
                  Case "ERROR"
                     .CountError += 1
                     If BASE.BGLBSetting.LogError = False Then lLogLog = False
                  Case "WARNING"
                     .CountWarning += 1
                     If BASE.BGLBSetting.LogWarning = False Then lLogLog = False
                  Case "INFORMATION"
                     .CountInformation += 1
                     If BASE.BGLBSetting.LogInformation = False Then lLogLog = False
                  Case "MESSAGE"
                     .CountMessage += 1
                     If BASE.BGLBSetting.LogMessag = False Then lLogLog = False
                  Case "TRACE"
                     .CountTrace += 1
                     If BASE.BGLBSetting.LogTrace = False Then lLogLog = False
                  Case "DEBUG"
                     .CountDebug += 1
                     If BASE.BGLBSetting.LogDebug = False Then lLogLog = False
                  Case "STATTOTAL"
                     .CountStatTotal += 1
                     If BASE.BGLBSetting.LogStatistic = False Then lLogLog = False
                  Case "STAT"
                     .CountStat += 1
                     If BASE.BGLBSetting.LogStatistic = False Then lLogLog = False
                  Case "TRANSLATION"
                     .CountTranslation += 1
                     If BASE.BGLBSetting.LogTranslation = False Then lLogLog = False
                  ' Any code not listed, including "UNDEFINED" from the parameterless Log
                  ' overloads, lands here.
                  Case Else
                     .CountUndefined += 1
                     If BASE.BGLBSetting.LogUndefined = False Then lLogLog = False
               End Select
            End With

            If lLogLog Then
               'The TGLBLogRecord allows 'Nothing' values to be inserted into the table
               'However empty Strings are not allowed
               If Not pTGLBLog Is Nothing Then
                  ' "MACHINE" appends to a plain text file beside the application; any other mode
                  ' value, including an empty one, writes to the GLBLog2.lxd table.
                  Select Case BASE.BGLBSetting.Mode

                     Case "MACHINE"
                        Dim lLogWriter As System.IO.StreamWriter
                        Dim lLogData As String
                        ' Opened in append mode (the True argument), so existing lines are kept
                        ' and each call adds one line. The file lives in the application's own
                        ' directory, not in BGLBSetting.DataPath.
                        lLogWriter = My.Computer.FileSystem.OpenTextFileWriter(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "LyGLB00B.log"), True)
                        lLogData = String.Empty
                        ' Nineteen fields are joined with a tab after each one, so every line ends
                        ' in a trailing tab. Values that contain line breaks, such as stack
                        ' traces, carry those breaks into the file. Ids are not written in this
                        ' mode.
                        lLogData += String.Format("{0}{1}{2}{3}{4}{5}{6}{7}", _
                                                  pTGLBLog.fldTypeCd, vbTab, _
                                                  pTGLBLog.fldUniqueLocation, vbTab, _
                                                  pTGLBLog.fldFriendlyCode, vbTab, _
                                                  pTGLBLog.fldCreatedDt, vbTab)
                        lLogData += String.Format("{0}{1}{2}{3}{4}{5}{6}{7}", _
                                                  pTGLBLog.fldSessionUid, vbTab, _
                                                  pTGLBLog.fldDomainUid, vbTab, _
                                                  pTGLBLog.fldUserId, vbTab, _
                                                  pTGLBLog.fldMachine, vbTab)
                        lLogData += String.Format("{0}{1}{2}{3}{4}{5}{6}{7}", _
                                                  pTGLBLog.fldExecutable, vbTab, _
                                                  pTGLBLog.fldClassName, vbTab, _
                                                  pTGLBLog.fldMethodName, vbTab, _
                                                  pTGLBLog.fldPosition, vbTab)
                        lLogData += String.Format("{0}{1}{2}{3}{4}{5}{6}{7}{8}{9}", _
                                                  pTGLBLog.fldMessage, vbTab, _
                                                  pTGLBLog.fldInfo, vbTab, _
                                                  pTGLBLog.fldValue, vbTab, _
                                                  pTGLBLog.fldExMessage, vbTab, _
                                                  pTGLBLog.fldExInner, vbTab)
                        lLogData += String.Format("{0}{1}{2}{3}", _
                                                  pTGLBLog.fldExSource, vbTab, _
                                                  pTGLBLog.fldExStackTrace, vbTab)
                        lLogWriter.WriteLine(lLogData)
                        lLogWriter.Close()


                     ' Table mode: derive the next Id from the highest stored one and then update
                     ' or insert the row under that Id.
                     Case Else
                        lTableName = "GLBLog2.lxd"
                        lDGLBLog = New LyGLB00D.tblGLBLOG2

                        ' The file check comes before GetTable so that a missing data file
                        ' produces a specific event-log entry (id 1001) with the full path, rather
                        ' than only a failed open.
                        If System.IO.File.Exists(System.IO.Path.Combine(BASE.BGLBSetting.DataPath, lTableName)) Then

                           SetGLBLog = MibeVan.CORE.GLBSharedCore.GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, lTableName, lDGLBLog, WellaVan.GLBDomainInfo.GetClientId, pException)
                           If SetGLBLog = 0 AndAlso Not lDGLBLog Is Nothing Then
                              lDGLBLog.Keys.Idx0.sgm00_Id = Nothing
                              ' Reads the row with the highest Id. Status 0 means a row was found
                              ' and the new Id is that row's Id plus one; any other status, for
                              ' example on an empty table, starts numbering at 1. With a last Id
                              ' of 41 the new entry gets 42.
                              SetGLBLog = lDGLBLog.btrGetLast(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
                              If SetGLBLog = 0 Then
                                 pTGLBLog.fldId = lDGLBLog.fldId + 1
                              Else
                                 pTGLBLog.fldId = 1
                              End If

                              lDGLBLog.Keys.Idx0.sgm00_Id = pTGLBLog.fldId
                              ' Looks for a row with the computed Id. Normally none exists and the
                              ' status is 4, which leads to an insert. If a row with that Id is
                              ' found (status 0), it is updated in place instead. Any other status
                              ' skips both and is returned.
                              SetGLBLog = lDGLBLog.btrGetEqual(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
                              ' The executable is defaulted to the assembly name only in table
                              ' mode. File-mode lines keep whatever the caller set, possibly
                              ' empty.
                              If pTGLBLog.fldExecutable = String.Empty Then
                                 pTGLBLog.fldExecutable = My.Application.Info.AssemblyName
                              End If
                              If SetGLBLog = 0 Then
                                 'Update
                                 FillRecordShared(pTGLBLog, lDGLBLog, pException)
                                 SetGLBLog = lDGLBLog.btrUpdate(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
                              ElseIf SetGLBLog = 4 Then
                                 'Insert
                                 FillRecordShared(pTGLBLog, lDGLBLog, pException)
                                 SetGLBLog = lDGLBLog.btrInsert(LyGLB00D.tblGLBLOG2.KeyName.Idx0_GLBLog2, WellaVan.GLBDomainInfo.GetClientId)
                              End If
                           Else
                              'This should never happen, so we can add this to the eventer

                              If pException Is Nothing Then
                                 ' Reached when GetTable failed or returned no table object while
                                 ' the caller had no pending exception. The report lists every
                                 ' record field and is written as a Warning with event id 1002
                                 ' under the source "LyGLB00B".
                                 lObject = "LyGLB00B"
                                 lException = "The logging function 'SetGLBLog' was unable to write a log message to the GLBLog2 table: " & Environment.NewLine
                                 lException &= String.Format("LOG INFORMATION{0}", Environment.NewLine)
                                 lException &= String.Format("==============={0}", Environment.NewLine)
                                 lException &= "Description = " & "The tabel was not found when calling GetTable" & Environment.NewLine & Environment.NewLine
                                 lException &= "ReturnCode = " & CStr(SetGLBLog) & Environment.NewLine & Environment.NewLine
                                 lException &= "ClassName = " & Environment.NewLine & pTGLBLog.fldClassName & Environment.NewLine & Environment.NewLine
                                 lException &= "CreatedDt = " & Environment.NewLine & CStr(pTGLBLog.fldCreatedDt) & Environment.NewLine & Environment.NewLine
                                 lException &= "DomainUid = " & Environment.NewLine & pTGLBLog.fldDomainUid & Environment.NewLine & Environment.NewLine
                                 lException &= "ExInner = " & Environment.NewLine & pTGLBLog.fldExInner & Environment.NewLine & Environment.NewLine
                                 lException &= "ExMessage = " & Environment.NewLine & pTGLBLog.fldExMessage & Environment.NewLine & Environment.NewLine
                                 lException &= "ExSource = " & Environment.NewLine & pTGLBLog.fldExSource & Environment.NewLine & Environment.NewLine
                                 lException &= "ExStackTrace = " & Environment.NewLine & pTGLBLog.fldExStackTrace & Environment.NewLine & Environment.NewLine
                                 lException &= "Id = " & Environment.NewLine & CStr(pTGLBLog.fldId) & Environment.NewLine & Environment.NewLine
                                 lException &= "Info = " & Environment.NewLine & pTGLBLog.fldInfo & Environment.NewLine & Environment.NewLine
                                 lException &= "Executable = " & Environment.NewLine & pTGLBLog.fldExecutable & Environment.NewLine & Environment.NewLine
                                 lException &= "Machine = " & Environment.NewLine & pTGLBLog.fldMachine & Environment.NewLine & Environment.NewLine
                                 lException &= "Message = " & Environment.NewLine & pTGLBLog.fldMessage & Environment.NewLine & Environment.NewLine
                                 lException &= "MethodName = " & Environment.NewLine & pTGLBLog.fldMethodName & Environment.NewLine & Environment.NewLine
                                 lException &= "Position = " & Environment.NewLine & pTGLBLog.fldPosition & Environment.NewLine & Environment.NewLine
                                 lException &= "SessionUid = " & Environment.NewLine & pTGLBLog.fldSessionUid & Environment.NewLine & Environment.NewLine
                                 lException &= "UniqueLocation = " & Environment.NewLine & pTGLBLog.fldUniqueLocation.ToString & Environment.NewLine & Environment.NewLine
                                 lException &= "FriendlyCode = " & Environment.NewLine & CStr(pTGLBLog.fldFriendlyCode) & Environment.NewLine & Environment.NewLine
                                 lException &= "TypeCd = " & Environment.NewLine & pTGLBLog.fldTypeCd & Environment.NewLine & Environment.NewLine
                                 lException &= "UserId = " & Environment.NewLine & CStr(pTGLBLog.fldUserId) & Environment.NewLine & Environment.NewLine
                                 lException &= "Value = " & Environment.NewLine & pTGLBLog.fldValue & Environment.NewLine & Environment.NewLine

                                 Try
                                    System.Diagnostics.EventLog.WriteEntry(lObject, lException, EventLogEntryType.Warning, 1002)
                                 Catch ex As System.Exception
                                    ' If the event log cannot be written, for example because the
                                    ' event source is not registered, the same report is shown in
                                    ' a modal message box. The event-log failure is then placed in
                                    ' pException, replacing any earlier value.
                                    MsgBox("The system attempted to write to the EventLog but received the following exception: " & ex.Message & Environment.NewLine & Environment.NewLine & _
                                           "EventSource=" & lObject & Environment.NewLine & _
                                           "Message=" & lException & Environment.NewLine & _
                                           "EventID=" & CStr(1002), MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")
                                    pException = New WellaVan.GLBExceptionBase(ex)
                                 End Try

                              Else
                                 ' Same situation as above, but a pException already exists. Its
                                 ' message, source, stack trace and any inner message are
                                 ' prepended to the record dump, and the report is written with
                                 ' event id 1003.
                                 lObject = "LyGLB00B"
                                 lException = "The logging function 'SetGLBLog' was unable to write a log message to the GLBLog2 table: " & Environment.NewLine
                                 lException &= String.Format("EXCEPTION INFORMATION{0}", Environment.NewLine)
                                 lException &= String.Format("====================={0}", Environment.NewLine)
                                 lException &= String.Format("pException.Message = {0}{1}{2}{3}", Environment.NewLine, pException.Message, Environment.NewLine, Environment.NewLine)
                                 lException &= String.Format("pException.Source = {0}{1}{2}{3}", Environment.NewLine, pException.Source, Environment.NewLine, Environment.NewLine)
                                 lException &= String.Format("pException.StackTrace = {0}{1}{2}{3}", Environment.NewLine, pException.StackTrace, Environment.NewLine, Environment.NewLine)
                                 If Not pException.InnerException Is Nothing Then
                                    lException &= String.Format("pException.InnerException.Message = {0}{1}{2}{3}", Environment.NewLine, pException.InnerException.Message, Environment.NewLine, Environment.NewLine)
                                 End If
                                 lException &= String.Format("LOG INFORMATION{0}", Environment.NewLine)
                                 lException &= String.Format("==============={0}", Environment.NewLine)
                                 lException &= "Description = " & "An exception occurred" & Environment.NewLine & Environment.NewLine
                                 lException &= "ReturnCode = " & CStr(SetGLBLog) & Environment.NewLine & Environment.NewLine
                                 lException &= "ClassName = " & Environment.NewLine & pTGLBLog.fldClassName & Environment.NewLine & Environment.NewLine
                                 lException &= "CreatedDt = " & Environment.NewLine & CStr(pTGLBLog.fldCreatedDt) & Environment.NewLine & Environment.NewLine
                                 lException &= "DomainUid = " & Environment.NewLine & pTGLBLog.fldDomainUid & Environment.NewLine & Environment.NewLine
                                 lException &= "ExInner = " & Environment.NewLine & pTGLBLog.fldExInner & Environment.NewLine & Environment.NewLine
                                 lException &= "ExMessage = " & Environment.NewLine & pTGLBLog.fldExMessage & Environment.NewLine & Environment.NewLine
                                 lException &= "ExSource = " & Environment.NewLine & pTGLBLog.fldExSource & Environment.NewLine & Environment.NewLine
                                 lException &= "ExStackTrace = " & Environment.NewLine & pTGLBLog.fldExStackTrace & Environment.NewLine & Environment.NewLine
                                 lException &= "Id = " & Environment.NewLine & CStr(pTGLBLog.fldId) & Environment.NewLine & Environment.NewLine
                                 lException &= "Info = " & Environment.NewLine & pTGLBLog.fldInfo & Environment.NewLine & Environment.NewLine
                                 lException &= "Executable = " & Environment.NewLine & pTGLBLog.fldExecutable & Environment.NewLine & Environment.NewLine
                                 lException &= "Machine = " & Environment.NewLine & pTGLBLog.fldMachine & Environment.NewLine & Environment.NewLine
                                 lException &= "Message = " & Environment.NewLine & pTGLBLog.fldMessage & Environment.NewLine & Environment.NewLine
                                 lException &= "MethodName = " & Environment.NewLine & pTGLBLog.fldMethodName & Environment.NewLine & Environment.NewLine
                                 lException &= "Position = " & Environment.NewLine & pTGLBLog.fldPosition & Environment.NewLine & Environment.NewLine
                                 lException &= "SessionUid = " & Environment.NewLine & pTGLBLog.fldSessionUid & Environment.NewLine & Environment.NewLine
                                 lException &= "UniqueLocation = " & Environment.NewLine & pTGLBLog.fldUniqueLocation.ToString & Environment.NewLine & Environment.NewLine
                                 lException &= "FriendlyCode = " & Environment.NewLine & CStr(pTGLBLog.fldFriendlyCode) & Environment.NewLine & Environment.NewLine
                                 lException &= "TypeCd = " & Environment.NewLine & pTGLBLog.fldTypeCd & Environment.NewLine & Environment.NewLine
                                 lException &= "UserId = " & Environment.NewLine & CStr(pTGLBLog.fldUserId) & Environment.NewLine & Environment.NewLine
                                 lException &= "Value = " & Environment.NewLine & pTGLBLog.fldValue & Environment.NewLine & Environment.NewLine

                                 Try
                                    System.Diagnostics.EventLog.WriteEntry(lObject, lException, EventLogEntryType.Warning, 1003)
                                 Catch ex As System.Exception
                                    MsgBox("The system attempted to write to the EventLog but received the following exception: " & ex.Message & Environment.NewLine & Environment.NewLine & _
                                           "EventSource=" & lObject & Environment.NewLine & _
                                           "Message=" & lException & Environment.NewLine & _
                                           "EventID=" & CStr(1003), MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")
                                    pException = New WellaVan.GLBExceptionBase(ex)
                                 End Try
                              End If
                           End If
                        Else
                           ' The data file is missing from BGLBSetting.DataPath. Nothing is
                           ' written to the table; the record is reported with event id 1001, and
                           ' the result remains the function's default value.
                           lObject = "LyGLB00B"
                           lException = "The logging function 'SetGLBLog' was unable to write a log message to the GLBLog2 table: " & Environment.NewLine
                           lException &= "Description = " & "The file GLBLOG2.LXD does not exist at '" & System.IO.Path.Combine(BASE.BGLBSetting.DataPath, lTableName) & "'" & Environment.NewLine & Environment.NewLine
                           lException &= "ReturnCode = " & CStr(SetGLBLog) & Environment.NewLine & Environment.NewLine
                           lException &= "ClassName = " & Environment.NewLine & pTGLBLog.fldClassName & Environment.NewLine & Environment.NewLine
                           lException &= "CreatedDt = " & Environment.NewLine & CStr(pTGLBLog.fldCreatedDt) & Environment.NewLine & Environment.NewLine
                           lException &= "DomainUid = " & Environment.NewLine & pTGLBLog.fldDomainUid & Environment.NewLine & Environment.NewLine
                           lException &= "ExInner = " & Environment.NewLine & pTGLBLog.fldExInner & Environment.NewLine & Environment.NewLine
                           lException &= "ExMessage = " & Environment.NewLine & pTGLBLog.fldExMessage & Environment.NewLine & Environment.NewLine
                           lException &= "ExSource = " & Environment.NewLine & pTGLBLog.fldExSource & Environment.NewLine & Environment.NewLine
                           lException &= "ExStackTrace = " & Environment.NewLine & pTGLBLog.fldExStackTrace & Environment.NewLine & Environment.NewLine
                           lException &= "Id = " & Environment.NewLine & CStr(pTGLBLog.fldId) & Environment.NewLine & Environment.NewLine
                           lException &= "Info = " & Environment.NewLine & pTGLBLog.fldInfo & Environment.NewLine & Environment.NewLine
                           lException &= "Executable = " & Environment.NewLine & pTGLBLog.fldExecutable & Environment.NewLine & Environment.NewLine
                           lException &= "Machine = " & Environment.NewLine & pTGLBLog.fldMachine & Environment.NewLine & Environment.NewLine
                           lException &= "Message = " & Environment.NewLine & pTGLBLog.fldMessage & Environment.NewLine & Environment.NewLine
                           lException &= "MethodName = " & Environment.NewLine & pTGLBLog.fldMethodName & Environment.NewLine & Environment.NewLine
                           lException &= "Position = " & Environment.NewLine & pTGLBLog.fldPosition & Environment.NewLine & Environment.NewLine
                           lException &= "SessionUid = " & Environment.NewLine & pTGLBLog.fldSessionUid & Environment.NewLine & Environment.NewLine
                           lException &= "UniqueLocation = " & Environment.NewLine & pTGLBLog.fldUniqueLocation.ToString & Environment.NewLine & Environment.NewLine
                           lException &= "FriendlyCode = " & Environment.NewLine & CStr(pTGLBLog.fldFriendlyCode) & Environment.NewLine & Environment.NewLine
                           lException &= "TypeCd = " & Environment.NewLine & pTGLBLog.fldTypeCd & Environment.NewLine & Environment.NewLine
                           lException &= "UserId = " & Environment.NewLine & CStr(pTGLBLog.fldUserId) & Environment.NewLine & Environment.NewLine
                           lException &= "Value = " & Environment.NewLine & pTGLBLog.fldValue & Environment.NewLine & Environment.NewLine

                           Try
                              System.Diagnostics.EventLog.WriteEntry(lObject, lException, EventLogEntryType.Warning, 1001)
                           Catch ex As System.Exception
                              MsgBox("The system attempted to write to the EventLog but received the following exception: " & ex.Message & Environment.NewLine & Environment.NewLine & _
                                     "EventSource=" & lObject & Environment.NewLine & _
                                     "Message=" & lException & Environment.NewLine & _
                                     "EventID=" & CStr(1001), MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")

                              pException = New WellaVan.GLBExceptionBase(ex)
                           End Try
                        End If
                  End Select
               Else
                  ' Branch for a Nothing entry, reported as event id 1004. The four ids 1001 to
                  ' 1004 let an event-log reader tell the failure paths apart, and 1000 is used
                  ' for unexpected exceptions.
                  lObject = "LyGLB00B"
                  lException = "The logging function 'SetGLBLog' was unable to write a log message to the GLBLog2 table: " & Environment.NewLine
                  lException &= "Description = " & "No message object was provided (Is Nothing)" & Environment.NewLine & Environment.NewLine
                  lException &= "ReturnCode = " & CStr(SetGLBLog) & Environment.NewLine & Environment.NewLine
                  lException &= "ClassName = " & Environment.NewLine & pTGLBLog.fldClassName & Environment.NewLine & Environment.NewLine
                  lException &= "CreatedDt = " & Environment.NewLine & CStr(pTGLBLog.fldCreatedDt) & Environment.NewLine & Environment.NewLine
                  lException &= "DomainUid = " & Environment.NewLine & pTGLBLog.fldDomainUid & Environment.NewLine & Environment.NewLine
                  lException &= "ExInner = " & Environment.NewLine & pTGLBLog.fldExInner & Environment.NewLine & Environment.NewLine
                  lException &= "ExMessage = " & Environment.NewLine & pTGLBLog.fldExMessage & Environment.NewLine & Environment.NewLine
                  lException &= "ExSource = " & Environment.NewLine & pTGLBLog.fldExSource & Environment.NewLine & Environment.NewLine
                  lException &= "ExStackTrace = " & Environment.NewLine & pTGLBLog.fldExStackTrace & Environment.NewLine & Environment.NewLine
                  lException &= "Id = " & Environment.NewLine & CStr(pTGLBLog.fldId) & Environment.NewLine & Environment.NewLine
                  lException &= "Info = " & Environment.NewLine & pTGLBLog.fldInfo & Environment.NewLine & Environment.NewLine
                  lException &= "Executable = " & Environment.NewLine & pTGLBLog.fldExecutable & Environment.NewLine & Environment.NewLine
                  lException &= "Machine = " & Environment.NewLine & pTGLBLog.fldMachine & Environment.NewLine & Environment.NewLine
                  lException &= "Message = " & Environment.NewLine & pTGLBLog.fldMessage & Environment.NewLine & Environment.NewLine
                  lException &= "MethodName = " & Environment.NewLine & pTGLBLog.fldMethodName & Environment.NewLine & Environment.NewLine
                  lException &= "Position = " & Environment.NewLine & pTGLBLog.fldPosition & Environment.NewLine & Environment.NewLine
                  lException &= "SessionUid = " & Environment.NewLine & pTGLBLog.fldSessionUid & Environment.NewLine & Environment.NewLine
                  lException &= "UniqueLocation = " & Environment.NewLine & pTGLBLog.fldUniqueLocation.ToString & Environment.NewLine & Environment.NewLine
                  lException &= "FriendlyCode = " & Environment.NewLine & CStr(pTGLBLog.fldFriendlyCode) & Environment.NewLine & Environment.NewLine
                  lException &= "TypeCd = " & Environment.NewLine & pTGLBLog.fldTypeCd & Environment.NewLine & Environment.NewLine
                  lException &= "UserId = " & Environment.NewLine & CStr(pTGLBLog.fldUserId) & Environment.NewLine & Environment.NewLine
                  lException &= "Value = " & Environment.NewLine & pTGLBLog.fldValue & Environment.NewLine & Environment.NewLine

                  Try
                     System.Diagnostics.EventLog.WriteEntry(lObject, lException, EventLogEntryType.Warning, 1004)
                  Catch ex As System.Exception
                     MsgBox("The system attempted to write to the EventLog but received the following exception: " & ex.Message & Environment.NewLine & Environment.NewLine & _
                            "EventSource=" & lObject & Environment.NewLine & _
                            "Message=" & lException & Environment.NewLine & _
                            "EventID=" & CStr(1004), MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")
                     pException = New WellaVan.GLBExceptionBase(ex)
                  End Try
               End If
            End If

            ' Removes the oldest entries (index 0) while the collection is over MaximumLogEntries,
            ' and only then adds the new one. For example, with a limit of 100 and 100 entries
            ' held, nothing is removed and the add makes 101; each later call removes one and adds
            ' one, so the collection stays at one above the limit.
            While MibeVan.BASE.BGLBLogBase.TGLBLogColl.Count > MaximumLogEntries
               TGLBLogColl.RemoveAt(0)
            End While

            ' A shallow clone is stored so that later changes to the caller's object, such as the
            ' shared TGLBLog reused by Log(), do not alter entries already in the collection.
            ' CurrentGLBLog then points at that stored copy.
            lTGLBLog = pTGLBLog.ShallowClone
            TGLBLogColl.Add(lTGLBLog)
            MibeVan.BASE.BGLBLogBase.CurrentGLBLog = lTGLBLog

         Catch ex As System.Exception
            ' Any unexpected failure sets pException first and is then reported as an Error-level
            ' event with id 1000. The report contains the exception's message, inner message,
            ' source and stack trace but not the record fields.
            pException = New WellaVan.GLBExceptionBase(ex)

            lObject = "LyGLB00B"
            lException = "The logging function 'SetGLBLog' was unable to write a log message to the GLBLog2 table an exception occurred: " & Environment.NewLine & Environment.NewLine
            lException &= "Message = " & Environment.NewLine & ex.Message & Environment.NewLine & Environment.NewLine
            lException &= "InnerException = " & Environment.NewLine & If(ex.InnerException Is Nothing, String.Empty, ex.InnerException.Message) & Environment.NewLine & Environment.NewLine
            lException &= "Source = " & Environment.NewLine & ex.Source & Environment.NewLine & Environment.NewLine
            lException &= "StackTrace = " & Environment.NewLine & ex.StackTrace & Environment.NewLine & Environment.NewLine

            Try
               System.Diagnostics.EventLog.WriteEntry(lObject, lException, EventLogEntryType.Error, 1000)
            Catch exx As System.Exception
               MsgBox("The system attempted to write to the EventLog but received the following exception: " & exx.Message & Environment.NewLine & Environment.NewLine & _
                      "EventSource=" & lObject & Environment.NewLine & _
                      "Message=" & lException & Environment.NewLine & _
                      "EventID=" & CStr(1000), MsgBoxStyle.OkOnly, "SETGLBLog EventLog Exception")

               pException = New WellaVan.GLBExceptionBase(exx)
            End Try
         End Try
      End Function

      ''' <summary>
      ''' Copies the 21 table columns that FillRecordShared writes into a new TGLBLogExt and returns
      ''' it typed as GLBTypeBase, which is why callers convert the result with CType. Fields
      ''' outside that list, such as fldDummy_3 and fldException, come back as the constructor sets
      ''' them.
      ''' </summary>
      Protected Shared Function FillTypeShared(ByVal pDGLBLog As LyGLB00D.tblGLBLOG2, ByRef pException As WellaVan.GLBExceptionBase) As WellaVan.GLBTypeBase

         Dim lTGLBLog = New WellaVan.EXT.TGLBLogExt

         With lTGLBLog
            .fldClassName = pDGLBLog.fldClassName
            .fldCreatedDt = pDGLBLog.fldCreatedDt
            .fldDomainUid = pDGLBLog.fldDomainUid
            .fldDummy200 = pDGLBLog.fldDummy200
            .fldExInner = pDGLBLog.fldExInner
            .fldExMessage = pDGLBLog.fldExMessage
            .fldExSource = pDGLBLog.fldExSource
            .fldExStackTrace = pDGLBLog.fldExStackTrace
            .fldId = pDGLBLog.fldId
            .fldInfo = pDGLBLog.fldInfo
            .fldExecutable = pDGLBLog.fldExecutable
            .fldMachine = pDGLBLog.fldMachine
            .fldMessage = pDGLBLog.fldMessage
            .fldMethodName = pDGLBLog.fldMethodName
            .fldPosition = pDGLBLog.fldPosition
            .fldSessionUid = pDGLBLog.fldSessionUid
            .fldUniqueLocation = pDGLBLog.fldUniqueLocation
            .fldFriendlyCode = pDGLBLog.fldFriendlyCode
            .fldTypeCd = pDGLBLog.fldTypeCd
            .fldUserId = pDGLBLog.fldUserId
            .fldValue = pDGLBLog.fldValue
         End With

         FillTypeShared = lTGLBLog
      End Function

      ''' <summary>
      ''' Writes the same 21 fields, in the same order, that FillTypeShared reads, so a saved entry
      ''' reads back with those values. Adding a column means changing both methods. pException is
      ''' accepted for symmetry, but it is neither read nor set here.
      ''' </summary>
      Protected Shared Sub FillRecordShared(ByVal pTGLBLog As WellaVan.EXT.TGLBLogExt, ByRef pDGLBLog As LyGLB00D.tblGLBLOG2, ByRef pException As WellaVan.GLBExceptionBase)
         pDGLBLog.fldClassName = pTGLBLog.fldClassName
         pDGLBLog.fldCreatedDt = pTGLBLog.fldCreatedDt
         pDGLBLog.fldDomainUid = pTGLBLog.fldDomainUid
         pDGLBLog.fldDummy200 = pTGLBLog.fldDummy200
         pDGLBLog.fldExInner = pTGLBLog.fldExInner
         pDGLBLog.fldExMessage = pTGLBLog.fldExMessage
         pDGLBLog.fldExSource = pTGLBLog.fldExSource
         pDGLBLog.fldExStackTrace = pTGLBLog.fldExStackTrace
         pDGLBLog.fldId = pTGLBLog.fldId
         pDGLBLog.fldInfo = pTGLBLog.fldInfo
         pDGLBLog.fldExecutable = pTGLBLog.fldExecutable
         pDGLBLog.fldMachine = pTGLBLog.fldMachine
         pDGLBLog.fldMessage = pTGLBLog.fldMessage
         pDGLBLog.fldMethodName = pTGLBLog.fldMethodName
         pDGLBLog.fldPosition = pTGLBLog.fldPosition
         pDGLBLog.fldSessionUid = pTGLBLog.fldSessionUid
         pDGLBLog.fldUniqueLocation = pTGLBLog.fldUniqueLocation
         pDGLBLog.fldFriendlyCode = pTGLBLog.fldFriendlyCode
         pDGLBLog.fldTypeCd = pTGLBLog.fldTypeCd
         pDGLBLog.fldUserId = pTGLBLog.fldUserId
         pDGLBLog.fldValue = pTGLBLog.fldValue
      End Sub

#End Region

   End Class

End Namespace
