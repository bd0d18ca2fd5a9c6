' Keeps a process-wide cache of module records (GLBDomai) and answers lookups by id, uid, short
' name, DLL name and type code from it. InitializeGLBDomaiColl fills GLBDomaiColl, from
' Data\Domains.xml in MACHINE mode and otherwise from the GLBDomai.lxd table, and then rebuilds
' GLBDomaiDict and DLLFileDict from it. IsLoaded gates each load, and writes clear it so that the
' cache is read again. Thin overloads supply GLBDomainInfo.GetClientId or convert the key, then
' forward to one worker each. Cached lookups return 0 on a hit, 9 on a miss and -1 on an
' exception, and they log non-zero codes above -100. The Corporate methods and the tree builders
' read tables directly instead of using the cache.
Imports System.Xml
Imports WellaVan
Imports MibeVan.CORE
Imports MibeVan.EXT.BGLBLogExt

Namespace BASE
    ''' <summary>
    ''' Every member is Shared, so the cache and its flags exist once per application domain and
    ''' every caller sees them. No method here needs an instance.
    ''' </summary>
    Public Class BGLBDomai
        Inherits GLBSharedCore
        Private Shared Property Busy As Boolean
        ''' <summary>
        ''' True once InitializeGLBDomaiColl has loaded without error. Every cached lookup loads
        ''' first while it is False. UpdateDomainVersion and a successful SetGLBDomai set it back to
        ''' False. A failed load leaves it False, so the next lookup tries again.
        ''' </summary>
        Public Shared Property IsLoaded As Boolean
        ''' <summary>
        ''' Module records in load order: document order of the XML nodes, or Idx0 order of the
        ''' table. The scans by id, short name and type, and the collection copies, all read this
        ''' list, so the first match in this order wins.
        ''' </summary>
        Public Shared Property GLBDomaiColl As New GLBDomaiColl
        ''' <summary>
        ''' Maps the upper-cased fldDomainUid to its record and is rebuilt from GLBDomaiColl on each
        ''' load. When two records have the same uid in any casing, only the first one in
        ''' GLBDomaiColl order is kept.
        ''' </summary>
        Public Shared Property GLBDomaiDict As New Concurrent.ConcurrentDictionary(Of String, GLBDomai)
        ''' <summary>
        ''' Maps each non-empty DLL name from a record's seven DLL fields to that record's
        ''' fldDomainUid as stored, not upper-cased. The keys use the default string comparer, so a
        ''' DLL name must match in case. If several records name the same DLL, the first one in
        ''' GLBDomaiColl order owns it.
        ''' </summary>
        Public Shared Property DLLFileDict As New Dictionary(Of String, String)

        ''' <summary>
        ''' Finds a module by numeric id in the cached collection, loading the cache first if
        ''' needed. It returns 0 and sets pTGLBDomai on a hit, 9 on a miss, the load's code if
        ''' loading failed, and -1 on an exception.
        ''' </summary>
        Public Shared Function GetGLBDomai(pDomainId As Long, ByRef pTGLBDomai As WellaVan.GLBDomai, ByRef pException As GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16 = 0

            Dim mDGLBDomai As New LyGLB00D.tblGLBDomai
            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                If IsLoaded = False Then
                    mPosition = "1.1"
                    ' The load always uses GLBDomainInfo.GetClientId. If it returns non-zero, the
                    ' scan is skipped and that code is returned, so the failure is logged inside
                    ' InitializeGLBDomaiColl and again in this method's Finally.
                    mRetVal = InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        mPosition = "1.2"
                    End If
                End If
                ' Reached with 0 both when the cache was already loaded and after a successful
                ' load. A failed load skips the scan and keeps its own code.
                If mRetVal = 0 Then
                    mPosition = "2.0"
                    ' Preset to 9 so that an empty collection, or a scan without a match, ends as
                    ' not found without another branch.
                    mRetVal = 9
                    For Each mGLBDomai In GLBDomaiColl
                        mPosition = "2.1"
                        ' This is a linear scan in GLBDomaiColl order, and the first match wins. A
                        ' miss leaves pTGLBDomai unchanged and returns 9.
                        If mGLBDomai.fldDomainId = pDomainId Then
                            mPosition = "2.2"
                            pTGLBDomai = mGLBDomai
                            mRetVal = 0
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception

                ' The exception reaches the caller wrapped in the ByRef pException. The Finally
                ' below then logs it with type EXCEPTION.
                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                ' Every non-zero code above -100 is logged: -1 as EXCEPTION with the wrapped
                ' exception, and anything else (9 for a miss, or a load code) as ERROR. Codes of
                ' -100 and below pass through without a log entry. The Finally also runs on
                ' success, which is why the test includes mRetVal <> 0.
                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        ' Clearing first keeps fields from an earlier log entry, such as
                        ' fldException, out of this one.
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomai"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        ' A fixed id that ties a log entry back to this code.
                        .fldUniqueLocation = New Guid("{89E2BD89-71F1-4409-A574-AD23016B8005}")
                        .fldFriendlyCode = mRetVal
                        ' Worked example: with a loaded but empty cache the loop body never runs
                        ' and the entry reads "2.0|". With a non-empty cache and no match it reads
                        ' "2.1|", so the log tells the two cases apart.
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainId={0}", pDomainId)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Uid lookup without a client id; it forwards to the worker overload with
        ''' GLBDomainInfo.GetClientId. The worker logs its own failures, so a miss produces one log
        ''' entry at each level.
        ''' </summary>
        Public Shared Function GetGLBDomai(pDomainUid As String, ByRef pTGLBDomai As WellaVan.GLBDomai, ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16 = 0

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                ' The named arguments select the string overload that takes a client id, which
                ' does the actual lookup.
                mRetVal = GetGLBDomai(pDomainUid:=pDomainUid, pTGLBDomai:=pTGLBDomai, pClientId:=WellaVan.GLBDomainInfo.GetClientId, pException:=pException)
            Catch ex As Exception

                ' Reached only if the forwarding call itself throws. The worker normally turns its
                ' own exceptions into -1.
                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomai"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{E5C55230-1584-41A4-9FD8-F39B3284BC21}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainUid={0}", pDomainUid)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Guid entry point. The "B" format specifier gives the 38-character braced form with
        ''' lower-case hex digits. That text goes to the string overload, where the worker
        ''' upper-cases it to match the dictionary keys.
        ''' </summary>
        Public Shared Function GetGLBDomai(pDomainUid As Guid, ByRef pTGLBDomai As WellaVan.GLBDomai, ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16 = 0

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                ' This goes through the string overload without a client id. That adds one more
                ' level of forwarding, and one more log entry on failure.
                mRetVal = GetGLBDomai(pDomainUid:=pDomainUid.ToString("B"), pTGLBDomai:=pTGLBDomai, pException:=pException)
            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "BGLBDomai"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{C287BB01-A056-49FF-B4DA-2DDBE52EBA00}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        ' The Guid is logged in the same "B" form that was looked up, so this
                        ' entry matches what the lower levels log.
                        .fldInfo = String.Format("pDomainUid={0}", pDomainUid.ToString("B"))
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Same as the Guid overload above, but it passes the caller's client id down and aborts
        ''' that client's transaction on any logged failure.
        ''' </summary>
        Public Shared Function GetGLBDomai(pDomainUid As Guid, ByRef pTGLBDomai As WellaVan.GLBDomai, pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16 = 0

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                ' Forwards the braced Guid text with the caller's client id to the string worker,
                ' which upper-cases it.
                mRetVal = GetGLBDomai(pDomainUid:=pDomainUid.ToString("B"), pTGLBDomai:=pTGLBDomai, pClientId:=pClientId, pException:=pException)
            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    ' The transaction on pClientId is aborted before logging on every logged code,
                    ' including a plain not-found 9. The lookup overloads without this client id
                    ' do not abort anything.
                    lybtrcom.Session.AbortTrans(pClientId)
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "BGLBDomai"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{E04F6C12-2941-4182-BE35-A7968CBBC19D}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainUid={0}", pDomainUid.ToString("B"))
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Looks up the upper-cased uid in GLBDomaiDict. A miss leaves pTGLBDomai unchanged and
        ''' returns 9.
        ''' </summary>
        Public Shared Function GetGLBDomai(pDomainUid As String, ByRef pTGLBDomai As WellaVan.GLBDomai, pClientId As Byte(), ByRef pException As GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16 = 0

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                If IsLoaded = False Then
                    mPosition = "1.1"
                    Dim aGLBDomaiColl As New GLBDomaiColl
                    ' The load uses GLBDomainInfo.GetClientId and, as in the other lookups, runs
                    ' only while IsLoaded is False.
                    mRetVal = InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        mPosition = "1.2"
                    End If
                End If
                If mRetVal = 0 Then
                    mPosition = "1.3"
                    ' The dictionary keys are the upper-cased uids, so the case of the uid does not matter.
                    If GLBDomaiDict.ContainsKey(pDomainUid.ToUpper) Then
                        pTGLBDomai = GLBDomaiDict(pDomainUid.ToUpper)
                    Else
                        ' 9 is the same not-found code that the id and short-name scans use, so
                        ' callers can treat all lookups alike.
                        mRetVal = 9
                    End If
                End If
            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomai"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{63B296ED-149F-4043-9500-6BEF2AA1C440}")
                        .fldFriendlyCode = mRetVal
                        ' Worked example: a miss logs "1.3|", and a failed load logs "1.1|"
                        ' because the load's code skips both later position updates.
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainUid={0}", pDomainUid)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Writes a new version string into the module's table record, then reloads the cache so
        ''' lookups see it. In MACHINE mode nothing is written: mRetVal keeps its default 0, so the
        ''' method only reloads and returns 0.
        ''' </summary>
        Public Shared Function UpdateDomainVersion(pDomainUid As Guid, pNewVersion As System.Version, pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Short
            '---------------------------------------------------------------------------------------------------------------------------
            ' Domain Version updaten
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty
            Dim mRetVal As Int16

            Try
                mPosition = "1.0"
                Select Case BGLBSetting.Mode
                    Case "MACHINE"

                        mPosition = "2.0"

                    Case Else ' Einzelplatz

                        mPosition = "3.0"

                        ' This is the same GLBDomai.lxd table that InitializeGLBDomaiColl reads
                        ' outside MACHINE mode, so the reload below picks up the new version.
                        Dim mXmlFileName As String = "GLBDomai.lxd"
                        Dim mDGLBDomai As New LyGLB00D.tblGLBDomai

                        ' Opens the current domain's module table, with DomainInfo.DomainUid as
                        ' both domain arguments. A non-zero code jumps to ende, which sends it on
                        ' to end_error.
                        mRetVal = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, mXmlFileName, mDGLBDomai, pClientId, pException)

                        If mRetVal = 0 Then
                            mPosition = "3.1"
                            ' Idx1 is keyed by the uid text: braced and upper-case, as the uids are stored.
                            mDGLBDomai.Keys.Idx1.sgm00_DomainUid = pDomainUid.ToString("B").ToUpper
                            ' The update below writes back the record fetched here, so every field
                            ' except fldDomainVersion keeps its stored value. The read has to come
                            ' first.
                            mRetVal = mDGLBDomai.btrGetEqual(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, pClientId)
                        Else
                            GoTo ende
                        End If
                        If mRetVal = 0 Then
                            mPosition = "3.2"
                            mDGLBDomai.fldDomainVersion = pNewVersion.ToString(4)
                            mRetVal = mDGLBDomai.btrUpdate(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, pClientId)
                        Else
                            GoTo ende
                        End If

                End Select
' The success path and the GoTo ende jumps meet here. Any non-zero code goes to end_error without
' a reload, so the cache stays as it was.
ende:
                If mRetVal = 0 Then
                    mPosition = "4.0"

                    ' Versions-Collection neu laden
                    IsLoaded = False
                    ' IsLoaded has to be cleared first, because InitializeGLBDomaiColl does
                    ' nothing and returns 0 while IsLoaded is True. The reload uses
                    ' GLBDomainInfo.GetClientId, not pClientId. If it fails, IsLoaded stays False
                    ' and the next lookup retries the load.
                    mRetVal = BGLBDomai.InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        ' Versions-Success
                        mPosition = "4.1"
                    Else
                        ' Leaving the Try through GoTo still runs the Finally. The failure is
                        ' therefore logged and the transaction aborted before end_error returns
                        ' the code.
                        GoTo end_error
                    End If
                Else
                    GoTo end_error
                End If

            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    ' Any logged failure aborts the transaction on pClientId, including a
                    ' not-found from btrGetEqual.
                    lybtrcom.Session.AbortTrans(pClientId)
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "UpdateDomainVersion"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{0B43C6D4-2F2C-44F2-9FD3-355D226681D2}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = ""
                    End With
                    Log(pException)
                End If
            End Try

end_error:
            Return mRetVal

        End Function
        ''' <summary>
        ''' String variant: the uid and the version text are written as given, with no formatting or
        ''' upper-casing, and every table call uses GLBDomainInfo.GetClientId. The Idx1 lookup finds
        ''' the record only if pDomainUid matches the stored key text.
        ''' </summary>
        Public Shared Function UpdateDomainVersion(pDomainUid As String, pNewVersion As String, ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Domain Version updaten
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty
            Dim mRetVal As Int16

            Try
                mPosition = "1.0"
                Select Case BGLBSetting.Mode
                    Case "MACHINE"

                        mPosition = "2.0"

                    Case Else ' Einzelplatz

                        mPosition = "3.0"

                        Dim mXmlFileName As String = "GLBDomai.lxd"
                        Dim mDGLBDomai As New LyGLB00D.tblGLBDomai

                        mRetVal = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, mXmlFileName, mDGLBDomai, GLBDomainInfo.GetClientId, pException)

                        If mRetVal = 0 Then
                            mPosition = "3.1"
                            mDGLBDomai.Keys.Idx1.sgm00_DomainUid = pDomainUid
                            mRetVal = mDGLBDomai.btrGetEqual(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, GLBDomainInfo.GetClientId)
                        Else
                            GoTo ende
                        End If
                        If mRetVal = 0 Then
                            mPosition = "3.2"
                            ' The text is not parsed or checked; whatever string is passed becomes
                            ' fldDomainVersion and is read back by the reload.
                            mDGLBDomai.fldDomainVersion = pNewVersion
                            mRetVal = mDGLBDomai.btrUpdate(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, GLBDomainInfo.GetClientId)
                        Else
                            GoTo ende
                        End If

                End Select
ende:
                If mRetVal = 0 Then
                    mPosition = "4.0"

                    ' Versions-Collection neu laden
                    IsLoaded = False
                    mRetVal = BGLBDomai.InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        ' Versions-Success
                        mPosition = "4.1"
                    Else
                        GoTo end_error
                    End If
                Else
                    GoTo end_error
                End If

            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    ' Aborts the transaction of GLBDomainInfo.GetClientId, the same client that
                    ' the table calls above used.
                    lybtrcom.Session.AbortTrans(GLBDomainInfo.GetClientId)
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "UpdateDomainVersion"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{0B43C6D4-2F2C-44F2-9FD3-355D226681D2}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = ""
                    End With
                    Log(pException)
                End If
            End Try

end_error:
            Return mRetVal

        End Function
        ''' <summary>
        ''' DLL-name lookup without a client id; it forwards with GLBDomainInfo.GetClientId.
        ''' </summary>
        Public Shared Function GetGLBDomaiByDll(pDomainDll As String, ByRef pTGLBDomai As WellaVan.GLBDomai, ByRef pException As GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16 = 0

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                mRetVal = GetGLBDomaiByDll(pDomainDll:=pDomainDll, pTGLBDomai:=pTGLBDomai, pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomaiByDll"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{382CAF16-FD51-421A-A69E-203742650C73}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainDll={0}", pDomainDll)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Resolves a DLL file name to its module in two steps: DLLFileDict gives the owning uid,
        ''' then GLBDomaiDict gives the record. The DLL name must match the stored name in case,
        ''' while the uid step ignores case through ToUpper.
        ''' </summary>
        Public Shared Function GetGLBDomaiByDll(pDomainDll As String, ByRef pTGLBDomai As GLBDomai, pClientId As Byte(), ByRef pException As GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16
            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty
            Dim mDomainUid As String

            Try
                mPosition = "1.0"
                If IsLoaded = False Then
                    mPosition = "1.1"
                    ' If the cache is already loaded, mRetVal keeps its default 0 and the search
                    ' runs at once.
                    mRetVal = InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        mPosition = "1.2"
                    End If
                End If
                If mRetVal = 0 Then
                    mPosition = "2.0"
                    ' Unlike the lookups by id and short name, the result is cleared first. A miss
                    ' here therefore returns 9 with an empty record, not the caller's value.
                    pTGLBDomai.Clear()
                    ' Preset to 9 so that every early miss in the chain below falls through as not
                    ' found.
                    mRetVal = 9
                    If IsLoaded Then
                        mPosition = "2.1"
                        ' Worked example of the logged position on a miss: "2.1" means the DLL
                        ' name is not in DLLFileDict, "2.2" means it maps to an empty uid, and
                        ' "2.3" means the uid has no entry in GLBDomaiDict.
                        If DLLFileDict.ContainsKey(pDomainDll) Then
                            mPosition = "2.2"
                            mDomainUid = DLLFileDict(pDomainDll)
                            ' In Visual Basic a Nothing string compares equal to String.Empty, so
                            ' a missing uid stops here as well, before ToUpper is reached.
                            If mDomainUid <> String.Empty Then
                                mPosition = "2.3"
                                If GLBDomaiDict.ContainsKey(mDomainUid.ToUpper) Then
                                    mPosition = "2.4"
                                    ' The uid taken from DLLFileDict is in stored case.
                                    ' Upper-casing it here matches the GLBDomaiDict keys.
                                    pTGLBDomai = GLBDomaiDict(mDomainUid.ToUpper)
                                    mRetVal = 0
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomaiByDll"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{382CAF16-FD51-421A-A69E-203742650C73}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainDll={0}", pDomainDll)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Short-name lookup over the cached collection. It uses the same load-first pattern and
        ''' the same return codes as the lookup by id.
        ''' </summary>
        Public Shared Function GetGLBDomaiDomainShort(pDomainShort As String, ByRef pTGLBDomai As GLBDomai, ByRef pException As GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16 = 0

            Dim mDGLBDomai As New LyGLB00D.tblGLBDomai
            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                If IsLoaded = False Then
                    mPosition = "1.1"
                    mRetVal = InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        mPosition = "1.2"
                    End If
                End If
                If mRetVal = 0 Then
                    mPosition = "2.0"
                    mRetVal = 9
                    For Each mGLBDomai In GLBDomaiColl
                        mPosition = "2.1"
                        ' The first module with this short name in GLBDomaiColl order wins. A miss
                        ' leaves pTGLBDomai unchanged and returns 9.
                        If mGLBDomai.fldDomainShort = pDomainShort Then
                            mPosition = "2.2"
                            pTGLBDomai = mGLBDomai
                            mRetVal = 0
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomai"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{B5BF4BD7-53E9-4695-BB78-4FD7D378894C}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainShort={0}", pDomainShort)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Loads the module list into GLBDomaiColl and rebuilds both dictionaries, but only while
        ''' IsLoaded is False; when it is True the method returns 0 at once. The source depends on
        ''' BGLBSetting.Mode: "MACHINE" reads an XML file, and any other value reads the
        ''' GLBDomai.lxd table along Idx0.
        ''' </summary>
        Private Shared Function InitializeGLBDomaiColl(pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Domain-Datei einlesen
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Short ' Used for error return 

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                If IsLoaded = False Then
                    ' The collection is emptied before reading. A failed read therefore leaves it
                    ' empty or partly filled, and the dictionaries below are rebuilt from that.
                    GLBDomaiColl.Clear()

                    Select Case BGLBSetting.Mode
                        Case "MACHINE"

                            ' XML-Daten lesen
                            Dim mXmlDoc As New XmlDocument
                            ' The file is Data\Domains.xml below the application directory. A
                            ' missing or malformed file throws, and the catch returns -1 with
                            ' IsLoaded still False.
                            mXmlDoc.Load(IO.Path.Combine(My.Application.Info.DirectoryPath, "Data", "Domains.xml"))
                            ' Each domains/domain element becomes one record, in document order.
                            ' Child elements are matched by name: unknown names are ignored, and a
                            ' missing element leaves its field as a new GLBDomai holds it.
                            Dim mXmlDomains As XmlNodeList = mXmlDoc.SelectNodes("domains/domain")
                            For Each mXmlDomain As XmlNode In mXmlDomains
                                Dim amGLByDomain As New GLBDomai
                                Dim xmlChilds As XmlNodeList = mXmlDomain.ChildNodes
                                For Each xmlSub As XmlNode In xmlChilds
                                    Select Case xmlSub.Name
                                        Case "domaindescription"
                                            amGLByDomain.fldDomainDescription = xmlSub.InnerText
                                        Case "domaindllbusiness"
                                            amGLByDomain.fldDomainDllBusiness = xmlSub.InnerText
                                        Case "domaindlldata"
                                            amGLByDomain.fldDomainDllData = xmlSub.InnerText
                                        Case "domaindllinter"
                                            amGLByDomain.fldDomainDllInter = xmlSub.InnerText
                                        Case "domaindllstyle"
                                            amGLByDomain.fldDomainDllStyle = xmlSub.InnerText
                                        Case "domaindlltypes"
                                            amGLByDomain.fldDomainDllTypes = xmlSub.InnerText
                                        Case "domaindlluc"
                                            amGLByDomain.fldDomainDllUC = xmlSub.InnerText
                                        Case "domaindllwc"
                                            amGLByDomain.fldDomainDllWC = xmlSub.InnerText
                                        Case "domainid"
                                            ' CInt throws on text that is not a number. That ends
                                            ' the whole load with -1, not just this record.
                                            amGLByDomain.fldDomainId = CInt(xmlSub.InnerText)
                                        Case "domainpathdata"
                                            ' Path fields pass through BGLBSetting.Parse, as
                                            ' FillTypeShared does for table records. The data-path
                                            ' override in FillTypeShared is not applied to XML
                                            ' records.
                                            amGLByDomain.fldDomainPathData = BGLBSetting.Parse(xmlSub.InnerText)
                                        Case "domainpathprogram"
                                            amGLByDomain.fldDomainPathProgram = BGLBSetting.Parse(xmlSub.InnerText)
                                        Case "domainshort"
                                            amGLByDomain.fldDomainShort = xmlSub.InnerText
                                        Case "domainstatecd"
                                            amGLByDomain.fldDomainStateCd = xmlSub.InnerText
                                        Case "domaintitle"
                                            amGLByDomain.fldDomainTitle = xmlSub.InnerText
                                        Case "domainuid"
                                            amGLByDomain.fldDomainUid = xmlSub.InnerText
                                        Case "domainversion"
                                            amGLByDomain.fldDomainVersion = xmlSub.InnerText
                                        Case "domaintypecd"
                                            amGLByDomain.fldDomainTypeCd = xmlSub.InnerText
                                        Case "dummy20"
                                            amGLByDomain.fldDummy20 = xmlSub.InnerText
                                    End Select
                                Next
                                ' Each record is added as read. The rebuild below then indexes it
                                ' by uid and by DLL names.
                                GLBDomaiColl.Add(amGLByDomain)
                            Next

                        Case Else ' Einzelplatz

                            ' Domain-Liste laden
                            Dim mXmlFileName As String = "GLBDomai.lxd"
                            Dim mDGLBDomai As New LyGLB00D.tblGLBDomai

                            ' Opens the table for the current domain. On a non-zero code the read
                            ' loop is skipped and that code lasts to the end, so IsLoaded stays
                            ' False while the dictionaries are rebuilt from the empty collection.
                            mRetVal = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, mXmlFileName, mDGLBDomai, pClientId, pException)

                            If mRetVal = 0 Then
                                mDGLBDomai.Keys.Idx0.sgm00_DomainId = 0
                                ' Starting at key value 0 with GreaterThanOrEqual on Idx0 and then
                                ' calling btrGetNext walks the table in Idx0 order. The loop stops
                                ' at the first non-zero code.
                                mRetVal = mDGLBDomai.btrGetGreaterThanOrEqual(LyGLB00D.tblGLBDomai.KeyName.Idx0_tblGLBDomai, pClientId)
                                Do While mRetVal = 0
                                    Dim mTGLBDomai As New GLBDomai
                                    ' FillTypeShared returns a record even when copying fails
                                    ' part-way, so such a record is still added, holding the
                                    ' fields filled before the failure.
                                    mTGLBDomai = FillTypeShared(mDGLBDomai, pException)
                                    GLBDomaiColl.Add(mTGLBDomai)
                                    mRetVal = mDGLBDomai.btrGetNext(LyGLB00D.tblGLBDomai.KeyName.Idx0_tblGLBDomai, pClientId)
                                Loop
                                ' 9 is taken as the normal end of the walk and turned into
                                ' success. Any other code ends the load as a failure.
                                If mRetVal = 9 Then
                                    mRetVal = 0
                                End If
                            End If

                    End Select

                    ' Both dictionaries are cleared and refilled inside both locks, so two
                    ' concurrent rebuilds cannot interleave. GLBDomaiColl is cleared and filled
                    ' outside these locks, and the lookups in this class read all three without
                    ' locking.
                    SyncLock GLBDomaiDict
                        SyncLock DLLFileDict
                            GLBDomaiDict.Clear()
                            DLLFileDict.Clear()
                            For Each mDomai In GLBDomaiColl
                                ' The ContainsKey test keeps the first record for each upper-cased
                                ' uid. Example: two records whose uids differ only in letter case
                                ' both map to one key, which holds the record that came first.
                                If Not GLBDomaiDict.ContainsKey(mDomai.fldDomainUid.ToUpper) Then
                                    mPosition = "1.4.1"
                                    GLBDomaiDict.TryAdd(mDomai.fldDomainUid.ToUpper, mDomai)
                                End If
                                ' Each of the seven DLL fields is added only when it is non-empty
                                ' and not yet claimed, so a name listed by two records resolves to
                                ' the earlier one. The positions 1.4.2 to 1.4.8 show in the log
                                ' which field was being processed last.
                                If mDomai.fldDomainDllBusiness <> String.Empty AndAlso Not DLLFileDict.ContainsKey(mDomai.fldDomainDllBusiness) Then
                                    mPosition = "1.4.2"
                                    DLLFileDict.Add(mDomai.fldDomainDllBusiness, mDomai.fldDomainUid)
                                End If
                                If mDomai.fldDomainDllData <> String.Empty AndAlso Not DLLFileDict.ContainsKey(mDomai.fldDomainDllData) Then
                                    mPosition = "1.4.3"
                                    DLLFileDict.Add(mDomai.fldDomainDllData, mDomai.fldDomainUid)
                                End If
                                If mDomai.fldDomainDllInter <> String.Empty AndAlso Not DLLFileDict.ContainsKey(mDomai.fldDomainDllInter) Then
                                    mPosition = "1.4.4"
                                    DLLFileDict.Add(mDomai.fldDomainDllInter, mDomai.fldDomainUid)
                                End If
                                If mDomai.fldDomainDllStyle <> String.Empty AndAlso Not DLLFileDict.ContainsKey(mDomai.fldDomainDllStyle) Then
                                    mPosition = "1.4.5"
                                    DLLFileDict.Add(mDomai.fldDomainDllStyle, mDomai.fldDomainUid)
                                End If
                                If mDomai.fldDomainDllTypes <> String.Empty AndAlso Not DLLFileDict.ContainsKey(mDomai.fldDomainDllTypes) Then
                                    mPosition = "1.4.6"
                                    DLLFileDict.Add(mDomai.fldDomainDllTypes, mDomai.fldDomainUid)
                                End If
                                If mDomai.fldDomainDllUC <> String.Empty AndAlso Not DLLFileDict.ContainsKey(mDomai.fldDomainDllUC) Then
                                    mPosition = "1.4.7"
                                    DLLFileDict.Add(mDomai.fldDomainDllUC, mDomai.fldDomainUid)
                                End If
                                If mDomai.fldDomainDllWC <> String.Empty AndAlso Not DLLFileDict.ContainsKey(mDomai.fldDomainDllWC) Then
                                    mPosition = "1.4.8"
                                    DLLFileDict.Add(mDomai.fldDomainDllWC, mDomai.fldDomainUid)
                                End If
                            Next

                        End SyncLock
                    End SyncLock

                    ' IsLoaded becomes True only on a clean load. After a failed read the rebuilt
                    ' collections stay in place, but the next lookup loads again.
                    If mRetVal = 0 Then IsLoaded = True
                End If
            Catch ex As Exception

                pException = New WellaVan.GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = WellaVan.DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "InitializeGLBDomaiColl"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{D7A55A98-1151-43A7-A285-2A15FAB79B05}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = ""
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Copies the cached modules into an observable collection by way of the plain-collection
        ''' overload. Items are appended, and existing contents of pGLBDomaiCollObs are kept. After
        ''' a failed load the inner collection stays empty, so only the returned code shows the
        ''' failure.
        ''' </summary>
        Public Shared Function GetGLBDomaiColl(ByRef pGLBDomaiCollObs As GLBDomaiCollObs, ByRef pException As WellaVan.GLBExceptionBase) As Short
            '---------------------------------------------------------------------------------------------------------------------------
            ' liest Domain-Collection
            '---------------------------------------------------------------------------------------------------------------------------

            Dim aGLBDomaiColl As New GLBDomaiColl
            ' The named arguments pick the two-parameter overload, which passes "*" for state and
            ' type.
            Dim aRetVal As Short = GetGLBDomaiColl(pGLBDomaiColl:=aGLBDomaiColl, pException:=pException)
            For Each aGLBDomai In aGLBDomaiColl
                pGLBDomaiCollObs.Add(aGLBDomai)
            Next

            Return aRetVal

        End Function
        ''' <summary>
        ''' Passes "*" for state and type and forwards with GLBDomainInfo.GetClientId.
        ''' </summary>
        Public Shared Function GetGLBDomaiColl(ByRef pGLBDomaiColl As GLBDomaiColl, ByRef pException As WellaVan.GLBExceptionBase) As Short
            '---------------------------------------------------------------------------------------------------------------------------
            ' liest Domain-Collection
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Short ' Used for error return 

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mRetVal = GetGLBDomaiColl(pIncludeState:="*",
                                          pIncludeType:="*",
                                          pGLBDomaiColl:=pGLBDomaiColl,
                                          pClientId:=GLBDomainInfo.GetClientId, pException:=pException)

            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomaiColl"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{7A662890-5FD0-4A94-931D-CA44643EE709}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = ""
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Same as the overload above, but it forwards the caller's client id.
        ''' </summary>
        Public Shared Function GetGLBDomaiColl(ByRef pGLBDomaiColl As GLBDomaiColl, pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Short
            '---------------------------------------------------------------------------------------------------------------------------
            ' liest Domain-Collection
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Short ' Used for error return 

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mRetVal = GetGLBDomaiColl(pIncludeState:="*",
                                          pIncludeType:="*",
                                          pGLBDomaiColl:=pGLBDomaiColl,
                                          pClientId:=pClientId, pException:=pException)

            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomaiColl"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{4C534C81-9C81-4CF7-BE37-191BB050A0D0}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = ""
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Forwards the state and type as given, with GLBDomainInfo.GetClientId.
        ''' </summary>
        Public Shared Function GetGLBDomaiColl(pIncludeState As String, pIncludeType As String, ByRef pGLBDomaiColl As GLBDomaiColl, ByRef pException As WellaVan.GLBExceptionBase) As Short
            '---------------------------------------------------------------------------------------------------------------------------
            ' liest Domain-Collection
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Short ' Used for error return 

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                mRetVal = GetGLBDomaiColl(pIncludeState:=pIncludeState,
                                          pIncludeType:=pIncludeType,
                                          pGLBDomaiColl:=pGLBDomaiColl,
                                          pClientId:=GLBDomainInfo.GetClientId, pException:=pException)

            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomaiColl"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{72BEC6DC-6E83-4EFC-AB35-00D097F84618}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pIncludeState={0}|pIncludeType={1}", pIncludeState, pIncludeType)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Appends every module in GLBDomaiColl order to pGLBDomaiColl, loading the cache first if
        ''' needed. The load itself uses GLBDomainInfo.GetClientId.
        ''' </summary>
        Public Shared Function GetGLBDomaiColl(pIncludeState As String, pIncludeType As String, ByRef pGLBDomaiColl As GLBDomaiColl, pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Short
            '---------------------------------------------------------------------------------------------------------------------------
            ' liest Domain-Collection
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Short ' Used for error return 

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty

            Try
                mPosition = "1.0"
                If IsLoaded = False Then
                    mPosition = "1.1"
                    mRetVal = InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        mPosition = "1.2"
                    End If
                End If
                If mRetVal = 0 Then
                    mPosition = "2.0"
                    For Each mGLBDomai In GLBDomaiColl
                        ' The caller's collection is not cleared first, so repeated calls with the
                        ' same collection add the modules again.
                        pGLBDomaiColl.Add(mGLBDomai)
                    Next
                End If

            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomaiColl"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{2C14573B-F591-402B-A798-D5F8B38D7754}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pIncludeState={0}|pIncludeType={1}", pIncludeState, pIncludeType)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Appends the cached modules whose fldDomainTypeCd equals pDomainTypeCd, in GLBDomaiColl
        ''' order. A type that no module has returns 0 with nothing appended.
        ''' </summary>
        Public Shared Function GetGLBDomaiCollByDomainType(pDomainTypeCd As String, ByRef pGLBDomaiColl As GLBDomaiColl, ByRef pException As WellaVan.GLBExceptionBase) As Short
            '---------------------------------------------------------------------------------------------------------------------------
            ' liest Domain-Collection
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Short ' Used for error return 

            Dim mPosition As String = "?.?"
            ' Unlike in the other methods, mInfo starts as "?.?", so a logged position reads like
            ' "1.3|?.?".
            Dim mInfo As String = "?.?"

            Try
                mPosition = "1.0"
                If IsLoaded = False Then
                    mPosition = "1.1"
                    mRetVal = InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        mPosition = "1.2"
                    End If
                End If
                If mRetVal = 0 Then
                    mPosition = "1.3"
                    For Each mGLBDomai In GLBDomaiColl
                        mPosition = "1.4"
                        If mGLBDomai.fldDomainTypeCd = pDomainTypeCd Then
                            mPosition = "1.5"
                            pGLBDomaiColl.Add(mGLBDomai)
                        End If
                    Next
                End If

            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "GetGLBDomaiCollByDomainType"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{338C6723-8992-45BF-A624-C3A5373BB6CD}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainTypeCd={0}", pDomainTypeCd)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Builds a tree with one root node labelled "Modules", with PointerCd "Root" and id 0,
        ''' whose children come from GetDataChilderen for the given type. The collection is returned
        ''' even after an exception, and may then be empty.
        ''' </summary>
        Public Shared Function GetDataTree(pDomainTypeCd As String, ByRef pException As GLBExceptionBase) As TreeItemColl
            '-----------------------------------------------------------------------------------------
            ' Baum-Struktur laden
            '-----------------------------------------------------------------------------------------
            Dim mColl As New TreeItemColl
            Dim mPosition As String = "?.?"
            Dim mIsSelectable As Boolean = True
            Dim mTVIDomai As TreeItemBase = Nothing
            Dim mTGLBDomai As GLBDomai = Nothing

            Try
                ' Domais
                mTVIDomai = New TreeItemBase
                mTVIDomai.ItemIcon = GLBResource.ConvertUri("LyMNM01S", "actiondomain-domain", 16)
                mTVIDomai.InfoDisplay1 = "Modules"
                mTVIDomai.DomainUid = DomainInfo.DomainUid
                mTVIDomai.PointerCd = "Root"
                mTVIDomai.PointerId = 0 ' Eintrag des Knotens
                mTVIDomai.Parameters = String.Empty
                mTVIDomai.IsExpanded = True
                mTVIDomai.IsSelected = False
                ' The children are read from the table, not from the cache, so the tree shows a
                ' SetGLBDomai write even before the cache reloads.
                mTVIDomai.Items = BGLBDomai.GetDataChilderen(pDomainTypeCd:=pDomainTypeCd, pException:=pException)
                If mTVIDomai.Items.Count > 0 Then
                    ' The first child is preselected when there is one. The root stays unselected
                    ' but expanded.
                    mTVIDomai.Items(0).IsSelected = True
                End If
                mColl.Add(mTVIDomai)

            Catch ex As Exception
                ' The catch logs the inner exception's message when there is one, and otherwise
                ' the exception's own message, as ERROR. It does not set pException, so Log
                ' receives whatever the caller passed in.
                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainTypeCd=" & pDomainTypeCd
                End With
                Log(pException)
            End Try

            Return mColl

        End Function
        ''' <summary>
        ''' Reads the module table directly along Idx0 from id 0 and makes one tree item for each
        ''' record whose fldDomainTypeCd equals pDomainTypeCd. The record's style DLL name goes to
        ''' ConvertUri for the icon, and its title is the item's text. The walk ends at the first
        ''' non-zero code, whether end of table or error, and the items read so far are returned.
        ''' </summary>
        Public Shared Function GetDataChilderen(pDomainTypeCd As String, ByRef pException As GLBExceptionBase) As TreeItemColl
            '-----------------------------------------------------------------------------------------
            ' Baum-Struktur laden
            '-----------------------------------------------------------------------------------------
            Dim mPosition As String = "?.?"
            Dim mTGLBDomai As GLBDomai = Nothing
            Dim mDGLBDomai As LyGLB00D.tblGLBDomai = Nothing
            Dim mRetVal As Short
            Dim mFileName As String = "GLBDomai.lxd"
            Dim mTreeItemColl As New TreeItemColl
            Try
                ' This GetTable overload takes no client id, while the reads below use
                ' GLBDomainInfo.GetClientId.
                mRetVal = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, mFileName, mDGLBDomai, pException)
                If mRetVal = 0 Then
                    mDGLBDomai.Keys.Idx0.sgm00_DomainId = 0
                    mRetVal = mDGLBDomai.btrGetGreaterThanOrEqual(LyGLB00D.tblGLBDomai.KeyName.Idx0_tblGLBDomai, GLBDomainInfo.GetClientId)
                    Do While mRetVal = 0
                        ' The type code is compared with =. Records of other types are skipped,
                        ' and the walk goes on to the end of the table.
                        If mDGLBDomai.fldDomainTypeCd = pDomainTypeCd Then
                            If mRetVal = 0 Then
                                Dim aTItem As TreeItemBase = FillTreeItem(mDGLBDomai.fldDomainId, mDGLBDomai.fldDomainUid, "Domain", mDGLBDomai.fldDomainId, String.Empty, Nothing, GLBResource.ConvertUri(mDGLBDomai.fldDomainDllStyle, "Domain", 16), mDGLBDomai.fldDomainTitle, True, False, True, False)
                                mTreeItemColl.Add(aTItem)
                            End If
                        End If
                        mRetVal = mDGLBDomai.btrGetNext(LyGLB00D.tblGLBDomai.KeyName.Idx0_tblGLBDomai, GLBDomainInfo.GetClientId)
                    Loop
                End If

            Catch ex As Exception
                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainTypeCd=" & pDomainTypeCd
                End With
                Log(pException)
            End Try

            Return mTreeItemColl

        End Function
        ''' <summary>
        ''' Insert or update keyed by pTGLBDomai.fldDomainUid; pDomainUid only appears in the log
        ''' text. A successful write clears IsLoaded, so the next lookup reloads the cache.
        ''' </summary>
        Public Shared Function SetGLBDomai(pDomainUid As String, pTGLBDomai As GLBDomai, ByRef pException As GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten speichern
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mDGLBDomai As New LyGLB00D.tblGLBDomai
            Dim mRetVal As Int16
            Dim mPosition As String = String.Empty

            Try
                Dim mXmlFileName As String = "GLBDomai.lxd"

                ' get record for update or insert
                mRetVal = GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, String.Empty, mXmlFileName, mDGLBDomai, pException)

                If mDGLBDomai IsNot Nothing Then
                    mDGLBDomai.Keys.Idx1.sgm00_DomainUid = pTGLBDomai.fldDomainUid
                    ' btrGetEqual decides between insert and update. On 0 it also loads the stored
                    ' record, whose fields FillRecordShared then overwrites in full.
                    mRetVal = mDGLBDomai.btrGetEqual(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, GLBDomainInfo.GetClientId)

                    ' Fill mDGLBDomai 
                    Select Case mRetVal
                        Case 0 ' exists
                            ' Both branches fill the record the same way; only the write call
                            ' differs.
                            FillRecordShared(pTGLBDomai, mDGLBDomai, pException)
                            mRetVal = mDGLBDomai.btrUpdate(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, GLBDomainInfo.GetClientId)
                        Case 4 ' not exists
                            FillRecordShared(pTGLBDomai, mDGLBDomai, pException)
                            mRetVal = mDGLBDomai.btrInsert(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, GLBDomainInfo.GetClientId)
                        Case Else
                            ' Worked example: if btrGetEqual returns 8, this throws "Data Error
                            ' [8]", the catch logs it, and the method returns 8, because mRetVal
                            ' still holds that code.
                            Throw New Exception("Data Error [" & mRetVal & "]")
                    End Select
                    ' Unlike UpdateDomainVersion, this does not reload the cache. Clearing
                    ' IsLoaded makes the next cached lookup reload it.
                    If mRetVal = 0 Then IsLoaded = False
                Else
                    ' -1 is returned here without an exception and without a log entry.
                    mRetVal = -1
                    ' Program error
                End If

            Catch ex As Exception
                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainUid=" & pDomainUid & "|" & "pTGLBDomai=" & pTGLBDomai.ToString
                End With
                Log(pException)
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Marked Obsolete. It forwards to the client-id overload with GLBDomainInfo.GetClientId,
        ''' and its catch logs without setting pException.
        ''' </summary>
        <Obsolete>
        Public Shared Function GetGLBDomaiByDllCorporate(pCustomerModeCd As String, pCustomerValue As String, pDomainDll As String, ByRef pTGLBDomai As WellaVan.GLBDomai, ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Int16
            Dim mPosition As String = "?.?"
            Try
                mPosition = "1.0"
                mRetVal = GetGLBDomaiByDllCorporate(pCustomerModeCd:=pCustomerModeCd, pCustomerValue:=pCustomerValue, pDomainDll:=pDomainDll, pTGLBDomai:=pTGLBDomai, pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
            Catch ex As Exception

                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainDll=" & pDomainDll & "|pCustomerModeCd=" & pCustomerModeCd & "|pCustomerValue=" & pCustomerValue
                End With
                Log(pException)

            End Try
            Return mRetVal

        End Function
        ''' <summary>
        ''' Finds the module that owns a DLL in a customer's module table. GetGLBDomaiCorporate
        ''' first fetches the current domain's record for that customer to learn its data path. The
        ''' module table at that path is then opened and walked from its first record along Idx0
        ''' until one of the seven DLL fields equals pDomainDll.
        ''' </summary>
        Public Shared Function GetGLBDomaiByDllCorporate(pCustomerModeCd As String, pCustomerValue As String, pDomainDll As String, ByRef pTGLBDomai As WellaVan.GLBDomai, pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Int16
            Dim mPosition As String = "?.?"
            Dim mGLBDomai As New WellaVan.GLBDomai
            Dim mIsExists As Boolean = False
            Dim mDGLBDomai As New LyGLB00D.tblGLBDomai
            Try
                mPosition = "1.0"
                Dim aTGLBDomai As New WellaVan.GLBDomai
                ' A non-zero code here is returned as it is, and the walk is skipped.
                mRetVal = GetGLBDomaiCorporate(pDomainUid:=WellaVan.DomainInfo.DomainUid, pCustomerModeCd:=pCustomerModeCd, pCustomerValue:=pCustomerValue, pTGLBDomai:=aTGLBDomai, pException:=pException)
                If mRetVal = 0 Then
                    ' The data path is upper-cased before BGLBSetting.Parse. The file name of the
                    ' table's default DataPath is kept, so only the folder changes.
                    mDGLBDomai.DataPath = IO.Path.Combine(BGLBSetting.Parse(aTGLBDomai.fldDomainPathData.ToUpper), IO.Path.GetFileName(mDGLBDomai.DataPath))
                    ' A failed open returns its code and skips the walk.
                    mRetVal = mDGLBDomai.btrOpen(LyGLB00D.tblGLBDomai.OpenModes.GLBNormal, pClientId)
                    mPosition = "1.1"
                    If mRetVal = 0 Then
                        mDGLBDomai.Keys.Idx0.sgm00_DomainId = 0
                        mRetVal = mDGLBDomai.btrGetFirst(LyGLB00D.tblGLBDomai.KeyName.Idx0_tblGLBDomai, pClientId)
                        Do While mRetVal = 0 AndAlso mIsExists = False
                            ' All seven fields are compared with =, and the first record in Idx0
                            ' order that names the DLL in any of them wins. Example: if record 3
                            ' lists the DLL as its UC DLL and record 5 lists it as its business
                            ' DLL, record 3 is returned.
                            If mDGLBDomai.fldDomainDllStyle = pDomainDll Then mIsExists = True
                            If mDGLBDomai.fldDomainDllBusiness = pDomainDll Then mIsExists = True
                            If mDGLBDomai.fldDomainDllTypes = pDomainDll Then mIsExists = True
                            If mDGLBDomai.fldDomainDllUC = pDomainDll Then mIsExists = True
                            If mDGLBDomai.fldDomainDllInter = pDomainDll Then mIsExists = True
                            If mDGLBDomai.fldDomainDllWC = pDomainDll Then mIsExists = True
                            If mDGLBDomai.fldDomainDllData = pDomainDll Then mIsExists = True
                            If mIsExists Then
                                ' On a hit, mRetVal still holds the 0 from the read that found the
                                ' record, so the method returns 0. On a miss it returns the code
                                ' that ended the walk, and pTGLBDomai is left unchanged.
                                pTGLBDomai = FillTypeShared(mDGLBDomai, pException)
                                Exit Do
                            End If
                            mRetVal = mDGLBDomai.btrGetNext(LyGLB00D.tblGLBDomai.KeyName.Idx0_tblGLBDomai, pClientId)
                        Loop
                    End If
                End If
            Catch ex As Exception

                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainDll=" & pDomainDll & "|pCustomerModeCd=" & pCustomerModeCd & "|pCustomerValue=" & pCustomerValue
                End With
                Log(pException)

            End Try
            Return mRetVal

        End Function
        ''' <summary>
        ''' Forwards with GLBDomainInfo.GetClientId; the catch logs without setting pException.
        ''' </summary>
        Public Shared Function GetGLBDomaiCorporate(pDomainUid As String, pDataPath As String, ByRef pTGLBDomai As WellaVan.GLBDomai, ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Int16
            Dim mPosition As String = "?.?"
            Try
                mPosition = "1.0"
                mRetVal = GetGLBDomaiCorporate(pDomainUid:=pDomainUid, pDataPath:=pDataPath, pTGLBDomai:=pTGLBDomai, pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
            Catch ex As Exception

                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainUid=" & pDomainUid & "|pDataPath=" & pDataPath
                End With
                Log(pException)

            End Try
            Return mRetVal

        End Function
        ''' <summary>
        ''' Reads one module by uid from the GLBDomai table in the folder pDataPath, bypassing the
        ''' cache. The uid is used as given, and the result is btrGetEqual's code: 0 fills
        ''' pTGLBDomai, and anything else leaves it unchanged.
        ''' </summary>
        Public Shared Function GetGLBDomaiCorporate(pDomainUid As String, pDataPath As String, ByRef pTGLBDomai As WellaVan.GLBDomai, pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Int16
            Dim mPosition As String = "?.?"
            Dim mGLBDomai As New WellaVan.GLBDomai
            Dim mIsExists As Boolean = False
            Dim mDGLBDomai As New LyGLB00D.tblGLBDomai
            Try
                ' Only the folder is replaced; the file name comes from the table's default
                ' DataPath.
                mDGLBDomai.DataPath = IO.Path.Combine(pDataPath, IO.Path.GetFileName(mDGLBDomai.DataPath))
                ' The open's return code is not kept. mRetVal is set by btrGetEqual alone.
                mDGLBDomai.btrOpen(LyGLB00D.tblGLBDomai.OpenModes.GLBNormal, pClientId)
                mDGLBDomai.Keys.Idx1.sgm00_DomainUid = pDomainUid
                mRetVal = mDGLBDomai.btrGetEqual(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, pClientId)
                If mRetVal = 0 Then
                    pTGLBDomai = FillTypeShared(mDGLBDomai, pException)
                End If
            Catch ex As Exception

                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainUid=" & pDomainUid & "|pDataPath=" & pDataPath
                End With
                Log(pException)

            End Try
            Return mRetVal

        End Function
        ''' <summary>
        ''' Forwards with GLBDomainInfo.GetClientId; the catch logs without setting pException.
        ''' </summary>
        Public Shared Function GetGLBDomaiCorporate(pDomainUid As String, pCustomerModeCd As String, pCustomerValue As String, ByRef pTGLBDomai As WellaVan.GLBDomai, ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Int16 = 0
            Dim mPosition As String = "?.?"
            Try
                mPosition = "1.0"
                mRetVal = GetGLBDomaiCorporate(pDomainUid:=pDomainUid, pCustomerModeCd:=pCustomerModeCd, pCustomerValue:=pCustomerValue, pTGLBDomai:=pTGLBDomai, pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
            Catch ex As Exception

                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainUid=" & pDomainUid & "|pCustomerModeCd=" & pCustomerModeCd & "|pCustomerValue=" & pCustomerValue
                End With
                Log(pException)

            End Try
            Return mRetVal

        End Function
        ''' <summary>
        ''' Reads one module by uid from the table that GetTableCorporate picks for the given
        ''' customer mode and value. A non-zero code from GetTableCorporate, or a Nothing table,
        ''' becomes -1. After that the return value is btrGetEqual's code, and 0 means pTGLBDomai
        ''' was filled.
        ''' </summary>
        Public Shared Function GetGLBDomaiCorporate(pDomainUid As String, pCustomerModeCd As String, pCustomerValue As String, ByRef pTGLBDomai As WellaVan.GLBDomai, pClientId As Byte(), ByRef pException As WellaVan.GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' Daten lesen
            '---------------------------------------------------------------------------------------------------------------------------
            Dim mRetVal As Int16 = 0
            Dim mPosition As String = "?.?"
            Dim mDGLBDomai As New LyGLB00D.tblGLBDomai
            Try
                Dim mXmlFileName As String = "GLBDomai.lxd"

                ' Both domain arguments are the current domain's uid, as in the GetTable calls
                ' above. Only the customer mode and value are added.
                mRetVal = GetTableCorporate(DomainInfo.DomainUid, DomainInfo.DomainUid, pCustomerModeCd, pCustomerValue, String.Empty, mXmlFileName, mDGLBDomai, pClientId, pException)

                If mRetVal = 0 AndAlso mDGLBDomai IsNot Nothing Then
                    mDGLBDomai.Keys.Idx1.sgm00_DomainUid = pDomainUid
                    mRetVal = mDGLBDomai.btrGetEqual(LyGLB00D.tblGLBDomai.KeyName.Idx1_tblGLBDomai, pClientId)
                    If mRetVal = 0 Then
                        pTGLBDomai = FillTypeShared(mDGLBDomai, pException)
                    End If
                Else
                    mRetVal = -1
                    ' Program error
                End If

            Catch ex As Exception

                With TGLBLog
                    .Clear()
                    .fldDomainUid = DomainInfo.DomainUid
                    .fldUserId = 0
                    .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                    .fldClassName = "BGLBDomai"
                    .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                    .fldTypeCd = "ERROR"
                    .fldMessage = If(ex.InnerException, ex).Message.ToString
                    .fldPosition = mPosition
                    .fldInfo = "pDomainUid=" & pDomainUid & "|pCustomerModeCd=" & pCustomerModeCd & "|pCustomerValue=" & pCustomerValue
                End With
                Log(pException)

            End Try
            Return mRetVal

        End Function
        ''' <summary>
        ''' Answers from the cached dictionary, not from the table. A module written by SetGLBDomai
        ''' becomes visible here once the cache reloads; SetGLBDomai clears IsLoaded, so the next
        ''' call here reloads.
        ''' </summary>
        Public Shared Function DoesDomainExist(pDomainUid As String, ByRef pExists As Boolean, ByRef pException As GLBExceptionBase) As Int16
            '---------------------------------------------------------------------------------------------------------------------------
            ' prüft, ob Domain neu angelegt werden kann
            '---------------------------------------------------------------------------------------------------------------------------

            Dim mRetVal As Int16

            Dim mPosition As String = "?.?"
            Dim mInfo As String = String.Empty


            Try
                mPosition = "1.0"

                If IsLoaded = False Then
                    mPosition = "1.1"
                    mRetVal = InitializeGLBDomaiColl(pClientId:=GLBDomainInfo.GetClientId, pException:=pException)
                    If mRetVal = 0 Then
                        mPosition = "1.2"
                    End If
                End If
                ' 0 with pExists True means the uid is already taken; 0 with pExists False means
                ' it is free.
                If mRetVal = 0 Then
                    mPosition = "1.3"
                    ' The uid is upper-cased, as the first-uid-wins keys are. If loading fails,
                    ' pExists is left unchanged. The return
                    ' code reports only the load, not whether the module exists.
                    pExists = GLBDomaiDict.ContainsKey(pDomainUid.ToUpper)
                    If pExists Then
                        mPosition = "1.4"
                        ' Error Domain existiert bereits
                    End If
                End If


            Catch ex As Exception

                pException = New GLBExceptionBase(ex)
                ' Data access failed.
                mRetVal = -1

            Finally

                If mRetVal > -100 AndAlso mRetVal <> 0 Then
                    With TGLBLog
                        .Clear()
                        .fldDomainUid = DomainInfo.DomainUid
                        .fldUserId = 0
                        .fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                        .fldClassName = "DoesDomainExist"
                        .fldMethodName = Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                        If mRetVal = -1 Then
                            ' Exception
                            .fldTypeCd = "EXCEPTION"
                            .fldException = pException.Exception
                            .fldMessage = "Exception occurred"
                        Else
                            ' Error
                            .fldTypeCd = "ERROR"
                            .fldMessage = "Error occurred"
                        End If
                        .fldUniqueLocation = New Guid("{AF645CDE-F5BF-43FD-813A-1509C9BA2048}")
                        .fldFriendlyCode = mRetVal
                        .fldPosition = mPosition & "|" & mInfo
                        .fldInfo = String.Format("pDomainUid={0}", pDomainUid)
                    End With
                    Log(pException)
                End If
            End Try

            Return mRetVal

        End Function
        ''' <summary>
        ''' Copies a table record into a new GLBDomai. It shadows the base member of the same name,
        ''' so calls made through this class reach this version. Program and data paths go through
        ''' BGLBSetting.Parse, except that a non-empty BGLBSetting.OverrideDatapath replaces the
        ''' data path with one built from fldDomainDllData.
        ''' </summary>
        Protected Shared Shadows Function FillTypeShared(ByVal pDGLDDomai As LyGLB00D.tblGLBDomai, ByRef pException As GLBExceptionBase) As GLBDomai

            Dim amGLBDomai As New GLBDomai
            Try

                Dim mPosition As String = "1.0"

                amGLBDomai.fldDomainId = pDGLDDomai.fldDomainId

                mPosition = "1.1"
                amGLBDomai.fldDomainUid = pDGLDDomai.fldDomainUid

                mPosition = "1.2"
                amGLBDomai.fldDomainStateCd = pDGLDDomai.fldDomainStateCd

                mPosition = "1.3"
                amGLBDomai.fldDomainTitle = pDGLDDomai.fldDomainTitle

                mPosition = "1.4"
                amGLBDomai.fldDomainDescription = pDGLDDomai.fldDomainDescription

                mPosition = "1.5"
                amGLBDomai.fldDomainVersion = pDGLDDomai.fldDomainVersion

                mPosition = "1.6"
                amGLBDomai.fldDomainPathProgram = BGLBSetting.Parse(pDGLDDomai.fldDomainPathProgram)

                ' Für Test und Integration während der Entwicklungsphase. Ein Anwender benutzt den
                ' Overrride nicht.
                If BGLBSetting.OverrideDatapath = String.Empty Then

                    mPosition = "1.7"
                    amGLBDomai.fldDomainPathData = BGLBSetting.Parse(pDGLDDomai.fldDomainPathData)

                Else

                    mPosition = "1.8"
                    ' When the override is set and fldDomainDllData is empty, fldDomainPathData
                    ' keeps the value a new GLBDomai holds.
                    If pDGLDDomai.fldDomainDllData.Length > 0 Then

                        ' Die reine Domain ohne Backslash
                        Dim mLastDomainPart As String = pDGLDDomai.fldDomainDllData.Substring(0, pDGLDDomai.fldDomainDllData.Length - 1)
                        ' The Substring above drops the last character, whatever it is. Example:
                        ' with an override root R and fldDomainDllData "Abc\", the data path
                        ' becomes Path.Combine(R, "Abc"); a value "Abc" without a trailing
                        ' backslash gives "Ab".
                        Dim mXpathData As String = IO.Path.Combine(BGLBSetting.OverrideDatapath, mLastDomainPart)

                        amGLBDomai.fldDomainPathData = mXpathData
                    End If

                End If

                mPosition = "1.9"
                amGLBDomai.fldDomainDllStyle = pDGLDDomai.fldDomainDllStyle

                mPosition = "1.10"
                amGLBDomai.fldDomainDllBusiness = pDGLDDomai.fldDomainDllBusiness

                mPosition = "1.11"
                amGLBDomai.fldDomainDllTypes = pDGLDDomai.fldDomainDllTypes

                mPosition = "1.12"
                amGLBDomai.fldDomainDllUC = pDGLDDomai.fldDomainDllUC

                mPosition = "1.13"
                amGLBDomai.fldDomainDllInter = pDGLDDomai.fldDomainDllInter

                mPosition = "1.14"
                amGLBDomai.fldDomainDllWC = pDGLDDomai.fldDomainDllWC

                mPosition = "1.15"
                amGLBDomai.fldDomainDllData = pDGLDDomai.fldDomainDllData

                mPosition = "1.16"
                amGLBDomai.fldDomainShort = pDGLDDomai.fldDomainShort

                mPosition = "1.17"
                amGLBDomai.fldDomainTypeCd = pDGLDDomai.fldDomainTypeCd

                mPosition = "1.18"
                amGLBDomai.fldDummy20 = pDGLDDomai.fldDummy20

            Catch ex As Exception
            End Try

            ' Returned even after a swallowed exception, so callers get a record filled up to the
            ' failing field and no signal. pException is not touched here.
            Return amGLBDomai

        End Function
        ''' <summary>
        ''' Copies all 18 fields from the GLBDomai into the table record without conversion, ready
        ''' for btrInsert or btrUpdate. Paths are written as they are held, so a path resolved by
        ''' BGLBSetting.Parse or by the data-path override while reading is stored in that resolved
        ''' form.
        ''' </summary>
        Protected Shared Shadows Sub FillRecordShared(ByVal pTGLBDomai As GLBDomai, ByRef pDGLBDomai As LyGLB00D.tblGLBDomai, ByRef pException As GLBExceptionBase)

            ' fldDomainId is copied too, so an update located through the Idx1 uid key also
            ' rewrites the id field.
            pDGLBDomai.fldDomainId = pTGLBDomai.fldDomainId
            pDGLBDomai.fldDomainUid = pTGLBDomai.fldDomainUid
            pDGLBDomai.fldDomainStateCd = pTGLBDomai.fldDomainStateCd
            pDGLBDomai.fldDomainTitle = pTGLBDomai.fldDomainTitle
            pDGLBDomai.fldDomainDescription = pTGLBDomai.fldDomainDescription
            pDGLBDomai.fldDomainVersion = pTGLBDomai.fldDomainVersion
            pDGLBDomai.fldDomainPathProgram = pTGLBDomai.fldDomainPathProgram
            pDGLBDomai.fldDomainPathData = pTGLBDomai.fldDomainPathData
            pDGLBDomai.fldDomainDllStyle = pTGLBDomai.fldDomainDllStyle
            pDGLBDomai.fldDomainDllBusiness = pTGLBDomai.fldDomainDllBusiness
            pDGLBDomai.fldDomainDllTypes = pTGLBDomai.fldDomainDllTypes
            pDGLBDomai.fldDomainDllUC = pTGLBDomai.fldDomainDllUC
            pDGLBDomai.fldDomainDllInter = pTGLBDomai.fldDomainDllInter
            pDGLBDomai.fldDomainDllWC = pTGLBDomai.fldDomainDllWC
            pDGLBDomai.fldDomainDllData = pTGLBDomai.fldDomainDllData
            pDGLBDomai.fldDomainShort = pTGLBDomai.fldDomainShort
            pDGLBDomai.fldDomainTypeCd = pTGLBDomai.fldDomainTypeCd
            pDGLBDomai.fldDummy20 = pTGLBDomai.fldDummy20

        End Sub

    End Class
End Namespace
