' Reads, lists and writes records of the GLBDbPth table, which links a customer (numeric id, uid
' string or reference string) to a data path. Each public method first opens the table through the
' inherited GetTable with the domain uid and "GLBDbPth.lxd". It then positions on a key with
' btrGetEqual or a key scan. Data moves between the table record and the TGLBDbpthExt type through
' FillTypeShared and FillRecordShared. Results are Short status codes: 0 is success, -1 marks a
' failed open or most caught exceptions, and other values come back unchanged from the table
' calls. DomainExist follows the same pattern against the GLBDomai table but returns a Boolean.
Namespace BASE
Public Class BGLBDbPth
    Inherits MibeVan.CORE.GLBSharedCore

#Region "GLBDbPth Functions"

    ''' <summary>
    ''' ' GLBDbPth Read
    ''' </summary>
    ''' <param name="pCustomerModeCd"></param>
    ''' <param name="pCustomerValue"></param>
    ''' <param name="pTGLBDbPth"></param>
    ''' <param name="pException"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetGLBDbPth(ByVal pCustomerModeCd As String,
                                       ByVal pCustomerValue As String,
                                       ByRef pTGLBDbPth As WellaVan.EXT.TGLBDbpthExt,
                                       ByVal pException As WellaVan.GLBExceptionBase) As Short


        GetGLBDbPth = 0
        Dim wPosition As String = "?.?"
        Try
            wPosition = "1.0"
            ' Delegates to the byte-array overload below, supplying the client id from
            ' GLBDomainInfo.GetClientId, and returns that overload's status unchanged.
            GetGLBDbPth = GetGLBDbPth(pCustomerModeCd, pCustomerValue, pTGLBDbPth, WellaVan.GLBDomainInfo.GetClientId(), pException)

        Catch ex As Exception
            ' Any exception, including one from GetClientId, is logged through BGLBLog.SetGLBLog
            ' with the last position reached and reported to the caller as -1.
            Dim wGlbException As New WellaVan.GLBExceptionBase(ex, System.Reflection.MethodBase.GetCurrentMethod.Name.ToString, wPosition)
            Call BGLBLog.SetGLBLog(wGlbException, pException)
            GetGLBDbPth = -1
        End Try

    End Function 'GetGLBDbPth

    ''' <summary>
    ''' ' GLBDbPth Read
    ''' </summary>
    ''' <param name="pCustomerModeCd"></param>
    ''' <param name="pCustomerValue"></param>
    ''' <param name="pTGLBDbPth"></param>
    ''' <param name="pClientId">byte[]</param>
    ''' <param name="pException"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetGLBDbPth(ByVal pCustomerModeCd As String,
                                       ByVal pCustomerValue As String,
                                       ByRef pTGLBDbPth As WellaVan.EXT.TGLBDbpthExt,
                                       ByVal pClientId As Byte(),
                                       ByVal pException As WellaVan.GLBExceptionBase) As Short

        GetGLBDbPth = 0
        Dim wPosition As String = "?.?"
        Dim wGLBDbPth As New CalsaZo00D.tblGLBDBPTH
        Try
            wPosition = "1.0"
            ' Opens the table first; a nonzero status or a Nothing table skips the lookup entirely
            ' and the function returns -1 (position 3.0).
            GetGLBDbPth = GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, "GLBDbPth.lxd", wGLBDbPth, pClientId, pException)
            If GetGLBDbPth = 0 AndAlso wGLBDbPth IsNot Nothing Then
                wPosition = "1.1"
                ' pCustomerModeCd selects which index is searched and must match one of the three
                ' upper-case strings exactly; an unmatched mode performs no read and keeps the 0
                ' status from GetTable.
                Select Case pCustomerModeCd
                    Case "CUSTOMERID"
                        wPosition = "1.10"
                        ' CInt throws on a non-numeric value such as "abc", which lands in the
                        ' Catch, logs position 1.10 and returns -1.
                        Dim wCustomerId As Integer = CInt(pCustomerValue)
                        wPosition = "1.11"
                        wGLBDbPth.Keys.Idx0.sgm00_CustomerId = wCustomerId
                        GetGLBDbPth = wGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx0, pClientId)
                    Case "CUSTOMERUID"
                        wPosition = "1.15"
                        wGLBDbPth.Keys.Idx1.sgm00_CustomerUid = pCustomerValue
                        GetGLBDbPth = wGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx1, pClientId)
                    Case "CUSTOMERREFERENCE"
                        wPosition = "1.20"
                        wGLBDbPth.Keys.Idx2.sgm00_CustomerReference = pCustomerValue
                        GetGLBDbPth = wGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx2, pClientId)
                End Select
                wPosition = "2.0"
                ' pTGLBDbPth is replaced only when the read returned 0; on any other status the
                ' caller's object is left as passed in and the btrGetEqual status is returned as
                ' is.
                If GetGLBDbPth = 0 Then
                    wPosition = "2.1"
                    pTGLBDbPth = FillTypeShared(wGLBDbPth, pException)
                End If
            Else
                wPosition = "3.0"
                GetGLBDbPth = -1
            End If

        Catch ex As Exception
            Dim wGlbException As New WellaVan.GLBExceptionBase(ex, System.Reflection.MethodBase.GetCurrentMethod.Name.ToString, wPosition)
            Call BGLBLog.SetGLBLog(wGlbException, pException)
            GetGLBDbPth = -1
        End Try

    End Function 'GetGLBDbPth


    Public Shared Function GLBDbPth(ByVal pCustomerId As Int64,
                                    ByVal pCustomerUid As String,
                                    ByVal pCustomerReference As String,
                                    ByRef pTGLBDbPth As WellaVan.EXT.TGLBDbpthExt,
                                    ByVal pClientId As Byte(),
                                    ByVal pException As WellaVan.GLBExceptionBase) As Short

        Dim wPosition As String = "?.?"
        Dim wGLBDbPth As New CalsaZo00D.tblGLBDBPTH
        Try

            wPosition = "1.0"
            ' Prepares the shared BGLBLogExt.TGLBLog entry before any work, so that a later Log
            ' call records domain, assembly name, class and method; this entry is shared state and
            ' is cleared and refilled on each call.
            EXT.BGLBLogExt.TGLBLog.Clear()
            EXT.BGLBLogExt.TGLBLog.fldDomainUid = WellaVan.DomainInfo.DomainUid
            EXT.BGLBLogExt.TGLBLog.fldUserId = 0
            EXT.BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            EXT.BGLBLogExt.TGLBLog.fldClassName = "BGLBDbPth"
            EXT.BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name.ToString

            wPosition = "1.1"
            GLBDbPth = GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, "GLBDbPth.lxd", wGLBDbPth, pClientId, pException)
            If GLBDbPth = 0 AndAlso wGLBDbPth IsNot Nothing Then
                ' Select Case True takes the first usable key in the order id, uid, reference; for
                ' example id 0 with uid "X" searches Idx1 and ignores the reference. If all three
                ' are empty, nothing is read and the open status 0 stands.
                Select Case True
                    Case pCustomerId <> 0 'key 0
                        wGLBDbPth.Keys.Idx0.sgm00_CustomerId = pCustomerId
                        GLBDbPth = wGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx0, pClientId)
                    Case pCustomerUid <> String.Empty 'key 1
                        wGLBDbPth.Keys.Idx1.sgm00_CustomerUid = pCustomerUid
                        GLBDbPth = wGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx1, pClientId)
                    Case pCustomerReference <> String.Empty 'key 2
                        wGLBDbPth.Keys.Idx2.sgm00_CustomerReference = pCustomerReference
                        GLBDbPth = wGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx2, pClientId)
                End Select
                If GLBDbPth = 0 Then
                    pTGLBDbPth = FillTypeShared(wGLBDbPth, pException)
                End If
            Else
                GLBDbPth = -1
            End If
            ' Any nonzero result, including a failed open (-1) or a not-found status from
            ' btrGetEqual, writes the prepared log entry.
            If GLBDbPth <> 0 Then
                Call EXT.BGLBLogExt.Log(pException)
            End If
        Catch ex As Exception
            ' On exception the shared entry is marked as an exception with the last position and
            ' logged; because pException is passed ByVal here, the new exception object is not
            ' visible to the caller, only the -1 status.
            EXT.BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
            EXT.BGLBLogExt.TGLBLog.fldException = New WellaVan.GLBExceptionBase(ex)
            EXT.BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
            EXT.BGLBLogExt.TGLBLog.fldPosition = wPosition
            Call EXT.BGLBLogExt.Log(pException)
            pException = New WellaVan.GLBExceptionBase(ex)
            GLBDbPth = -1
        End Try

    End Function 'GLBDbPth

#End Region

#Region "GLBDbPth Collection"

    Public Shared Function GetGLBDomaiColl(ByRef pGLBDbPthColl As WellaVan.EXT.TGLBDbpthCollExt,
                                           ByVal pClientId As Byte(),
                                           ByRef pException As WellaVan.GLBExceptionBase) As Short
        Dim wTGLBDbPth As WellaVan.EXT.TGLBDbpthExt = Nothing
        Dim wDGLBDbPth As CalsaZo00D.tblGLBDBPTH = Nothing
        Try
            ' GLBDBPTH Read
            GetGLBDomaiColl = GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, "GLBDbPth.lxd", wDGLBDbPth, pClientId, pException)
            If GetGLBDomaiColl = 0 Then
                ' Setting CustomerId to 0 and reading GreaterThanOrEqual positions on the lowest
                ' key; btrGetNext then walks Idx0 in ascending order, appending one TGLBDbpthExt
                ' per record.
                wDGLBDbPth.Keys.Idx0.sgm00_CustomerId = 0
                GetGLBDomaiColl = wDGLBDbPth.btrGetGreaterThanOrEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx0, pClientId)
                Do While GetGLBDomaiColl = 0
                    wTGLBDbPth = FillTypeShared(wDGLBDbPth, pException)
                    pGLBDbPthColl.Add(wTGLBDbPth)
                    wTGLBDbPth = New WellaVan.EXT.TGLBDbpthExt
                    GetGLBDomaiColl = wDGLBDbPth.btrGetNext(CalsaZo00D.tblGLBDBPTH.KeyName.Idx0, pClientId)
                Loop
                ' Status 9 ends the loop and is treated as success; any other stopping status is
                ' returned, and records already appended stay in pGLBDbPthColl.
                If GetGLBDomaiColl = 9 Then GetGLBDomaiColl = 0
            End If
        Catch ex As Exception
            ' Exceptions are logged with an empty position and return -1.
            Dim wGlbException As New WellaVan.GLBExceptionBase(ex, System.Reflection.MethodBase.GetCurrentMethod.Name.ToString, String.Empty)
            Call BGLBLog.SetGLBLog(wGlbException, pException)
            GetGLBDomaiColl = -1
        End Try
    End Function 'GetGLBDomaiColl



#End Region

#Region "GLBDbPth transactiion"
    Public Shared Function SetGLBDomai(ByVal pCustomerId As Int64,
                                       ByVal pCustomerUid As String,
                                       ByVal pCustomerReference As String,
                                       ByVal pTGLBDbPth As WellaVan.EXT.TGLBDbpthExt,
                                       ByVal pClientId As Byte(),
                                       ByRef pException As WellaVan.GLBExceptionBase) As Short
        ' rem Write dGLBDomai 
        Dim wDGLBDbPth As New CalsaZo00D.tblGLBDBPTH
        Dim wPosition As String
        Dim wGLBDBPthStatus As String = String.Empty
        Try
            ' GLBDBPTH Read and Write
            wPosition = "GLBDbPth.lxd"
            wGLBDBPthStatus = "1.0"
            ' wPosition carries the table name here, while wGLBDBPthStatus tracks the step and is
            ' what gets logged.
            SetGLBDomai = GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, wPosition, wDGLBDbPth, pClientId, pException)
            If SetGLBDomai = 0 AndAlso wDGLBDbPth IsNot Nothing Then
                wGLBDBPthStatus = "1.1"
                ' Key choice follows the same order as GLBDbPth: id, then uid, then reference,
                ' using the first that is nonzero or nonempty.
                Select Case True
                    Case pCustomerId <> 0
                        wDGLBDbPth.Keys.Idx0.sgm00_CustomerId = pCustomerId
                        SetGLBDomai = wDGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx0, pClientId)
                    Case pCustomerUid <> String.Empty
                        wDGLBDbPth.Keys.Idx1.sgm00_CustomerUid = pCustomerUid
                        SetGLBDomai = wDGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx1, pClientId)
                    Case pCustomerReference <> String.Empty
                        wDGLBDbPth.Keys.Idx2.sgm00_CustomerReference = pCustomerReference
                        SetGLBDomai = wDGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDBPTH.KeyName.Idx2, pClientId)
                End Select
                wGLBDBPthStatus = "2.0"
                ' Status 0 updates the found record and status 4 inserts a new one, both through
                ' Idx1, after FillRecordShared copies every field from pTGLBDbPth. Any other
                ' status throws an exception whose message carries the code, for example "Data
                ' Error [5]".
                Select Case SetGLBDomai
                    Case 0
                        Call FillRecordShared(pTGLBDbPth, wDGLBDbPth, pException)
                        SetGLBDomai = wDGLBDbPth.btrUpdate(CalsaZo00D.tblGLBDBPTH.KeyName.Idx1, pClientId)
                    Case 4
                        Call FillRecordShared(pTGLBDbPth, wDGLBDbPth, pException)
                        SetGLBDomai = wDGLBDbPth.btrInsert(CalsaZo00D.tblGLBDBPTH.KeyName.Idx1, pClientId)
                    Case Else
                        Throw New Exception("Data Error [" & CStr(SetGLBDomai) & "]")
                End Select
            Else
                SetGLBDomai = -1
            End If
        Catch ex As Exception
            Dim wGlbException As New WellaVan.GLBExceptionBase(ex, System.Reflection.MethodBase.GetCurrentMethod.Name.ToString, wGLBDBPthStatus)
            Call BGLBLog.SetGLBLog(wGlbException, pException)
            ' SetGLBDomai still holds the last status when the Catch runs, so only an exception
            ' raised while it was 0 becomes -1 with pException replaced. For example, the Data
            ' Error thrown for status 5 still returns 5.
            If SetGLBDomai = 0 Then
                SetGLBDomai = -1
                pException = New WellaVan.GLBExceptionBase(ex)
            End If
        End Try
    End Function 'SetGLBDomai

    Public Shared Function DomainExist(ByVal pDomainUid As String,
                                       ByVal pClientId As Byte(),
                                       ByVal pException As WellaVan.GLBExceptionBase) As Boolean
        Dim wTransactionStatus As Short = 0
        Dim wDomainExist As Boolean = False
        Dim wDGLBDbPth As New CalsaZo00D.tblGLBDomai
        Dim wGLBDBPthStatus As String
        Dim wMessage As String = String.Empty
        Try
            ' GLBDomai Read
            wGLBDBPthStatus = "GLBDomai.lxd"
            ' Checks the GLBDomai table, not GLBDbPth, looking the domain up by uid on Idx1; only
            ' a 0 status counts as existing.
            wTransactionStatus = GetTable(WellaVan.DomainInfo.DomainUid, WellaVan.DomainInfo.DomainUid, String.Empty, wGLBDBPthStatus, wDGLBDbPth, pClientId, pException)
            If wTransactionStatus = 0 AndAlso wDGLBDbPth IsNot Nothing Then
                wDGLBDbPth.Keys.Idx1.sgm00_DomainUid = pDomainUid
                wTransactionStatus = wDGLBDbPth.btrGetEqual(CalsaZo00D.tblGLBDomai.KeyName.Idx1, pClientId)
                If wTransactionStatus = 0 Then
                    wDomainExist = True
                Else
                    wDomainExist = False
                End If
            Else
                wTransactionStatus = -1
            End If
        Catch ex As Exception
            ' Any failure, whether a failed open, a miss or an exception, leaves wDomainExist
            ' False; wTransactionStatus only steers the Catch and never changes the Boolean
            ' result.
            Dim wGlbException As New WellaVan.GLBExceptionBase(ex, System.Reflection.MethodBase.GetCurrentMethod.Name.ToString, wMessage)
            Call BGLBLog.SetGLBLog(wGlbException, pException)
            If wTransactionStatus = 0 Then
                wTransactionStatus = -1
                pException = New WellaVan.GLBExceptionBase(ex)
            End If
        End Try
        Return wDomainExist
    End Function 'DomainExist

    ''' <summary>
    ''' Builds a new TGLBDbpthExt holding copies of the five stored fields, so the caller's object
    ''' is separate from the table record buffer, which the collection loop keeps reading into.
    ''' </summary>
    Protected Shared Function FillTypeShared(pDGLDDbPth As CalsaZo00D.tblGLBDBPTH,
                                             ByRef pException As WellaVan.GLBExceptionBase) As WellaVan.EXT.TGLBDbpthExt
        ' rem Initialize t.GLBDbPth_Type structure
        Dim wTGLBDbPth As New WellaVan.EXT.TGLBDbpthExt
        wTGLBDbPth.fldCustomerId = pDGLDDbPth.fldCustomerId
        wTGLBDbPth.fldCustomerUid = pDGLDDbPth.fldCustomerUid
        wTGLBDbPth.fldCustomerReference = pDGLDDbPth.fldCustomerReference
        wTGLBDbPth.fldDataPath = pDGLDDbPth.fldDataPath
        wTGLBDbPth.fldDummy200 = pDGLDDbPth.fldDummy200

        Return wTGLBDbPth
    End Function 'FillTypeShared

    ''' <summary>
    ''' Reverse of FillTypeShared: overwrites the same five fields of the record buffer, key fields
    ''' included, just before btrUpdate or btrInsert writes it.
    ''' </summary>
    Protected Shared Sub FillRecordShared(ByVal pTGLBDbPth As WellaVan.EXT.TGLBDbpthExt,
                                          ByRef pDGLBDbPath As CalsaZo00D.tblGLBDBPTH,
                                          ByRef pException As WellaVan.GLBExceptionBase)
        pDGLBDbPath.fldCustomerId = pTGLBDbPth.fldCustomerId
        pDGLBDbPath.fldCustomerUid = pTGLBDbPth.fldCustomerUid
        pDGLBDbPath.fldCustomerReference = pTGLBDbPth.fldCustomerReference
        pDGLBDbPath.fldDataPath = pTGLBDbPth.fldDataPath
        pDGLBDbPath.fldDummy200 = pTGLBDbPth.fldDummy200
    End Sub
#End Region


End Class
End Namespace
