' Reads and writes GLBUIDAS records for the EXT layer: GenerateUid draws a random Guid and inserts
' a record under it, and GetUidByOwnerUid reads one back by its owner key. Both open the table
' through CORE.GLBSharedCore.GetTable and move data between the table record and a TGLBUIDASExt
' through FillRecordShared and FillTypeShared. They share the static BGLBLogExt.TGLBLog entry.
' Each call clears it and sets the caller fields first, adds error fields when a status fails, and
' passes it to BGLBLogExt.Log whenever the result is non-zero. lPosition holds the last step
' reached, so the log shows where a failure happened.
Imports CalsaZo00D
Imports MibeVan.BASE
Imports WellaVan
Imports WellaVan.BASE

Namespace EXT
    ''' <summary>
    ''' Issues and looks up GLBUIDAS records in the GLBUIDAS.lxd table. Every method returns 0 on
    ''' success, the Btrieve status on a database error, or -1 after an exception.
    ''' </summary>
    Public Class BGLBUIDASExt
        Inherits MibeVan.BASE.BGLBUIDASBase

#Region "Shared Methods"

#Region "Custom Public shared methods"

        ''' <summary>
        ''' The caller fills the source and owner fields of pTGLBUIDAS before the call; only fldUID
        ''' is overwritten here. Because pTGLBUIDAS is ByRef, the caller sees the new Guid even when
        ''' the insert later fails.
        ''' </summary>
        Public Shared Function GenerateUid(ByRef pTGLBUIDAS As WellaVan.EXT.TGLBUIDASExt,
                                           ByRef pException As GLBExceptionBase) As Int16
            Dim lDGLBUIDAS As tblGLBUIDAS
            Dim lRetval As Int16
            Dim lPosition As String

            ' "?.?" stays in place only if the first statement in the Try throws, so the exception
            ' log can tell that case apart from later steps.
            lPosition = "?.?"

            Try
                lDGLBUIDAS = New tblGLBUIDAS
                lPosition = "1.0"
                ' TGLBLog is shared, so it is cleared before the header fields are set. Otherwise
                ' fields left over from an earlier call would be logged with this one.
                BGLBLogExt.TGLBLog.Clear()
                BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
                BGLBLogExt.TGLBLog.fldUserId = 0
                BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                BGLBLogExt.TGLBLog.fldClassName = "BGLBUIDASExt"
                BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

                lPosition = "1.1"
                ' Any non-zero status from opening the table skips the whole block and is returned
                ' unchanged, after the log below.
                lRetval = CORE.GLBSharedCore.GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, "", "GLBUIDAS.lxd", lDGLBUIDAS, GLBDomainInfo.GetClientId(), pException)
                If (lRetval = 0) AndAlso (lDGLBUIDAS IsNot Nothing) Then
                    ' New Guids are drawn until one is not already a key in Idx0. Status 0 means
                    ' the Guid exists, so another is tried. Any other status ends the loop.
                    pTGLBUIDAS.fldUID = Guid.NewGuid
                    lDGLBUIDAS.Keys.Idx0.sgm00_UID = pTGLBUIDAS.fldUID
                    lRetval = lDGLBUIDAS.btrGetEqual(tblGLBUIDAS.KeyName.Idx0, GLBDomainInfo.GetClientId)
                    While lRetval = 0
                        pTGLBUIDAS.fldUID = Guid.NewGuid
                        lDGLBUIDAS.Keys.Idx0.sgm00_UID = pTGLBUIDAS.fldUID
                        lRetval = lDGLBUIDAS.btrGetEqual(tblGLBUIDAS.KeyName.Idx0, GLBDomainInfo.GetClientId)
                    End While
                    ' Btrieve status 4 (key not found) is the only exit that leads to an insert.
                    ' Any other status from the lookup goes to the else branch and is logged as a
                    ' read error.
                    If lRetval = 4 Then
                        ' The record is filled from pTGLBUIDAS after the loop, so it carries the
                        ' final, unused Guid.
                        FillRecordShared(pTGLBUIDAS, lDGLBUIDAS, pException)
                        lRetval = lDGLBUIDAS.btrInsert(tblGLBUIDAS.KeyName.Idx0, GLBDomainInfo.GetClientId)
                        If lRetval <> 0 Then
                            ' Status 5 (duplicate key) and every other insert failure get the same
                            ' message. They differ only in the unique location Guid, which
                            ' identifies the log point.
                            If lRetval = 5 Then
                                BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                                BGLBLogExt.TGLBLog.fldMessage = "Btrieve Error :" & lRetval.ToString & " inserting data in <GLBUIDAS>"
                                BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{38F64E51-9999-4A19-B18F-CD49EF4B3E79}")
                                BGLBLogExt.TGLBLog.fldFriendlyCode = 0
                                BGLBLogExt.TGLBLog.fldPosition = lPosition
                                BGLBLogExt.TGLBLog.fldInfo = "fldSourceDomainUid=" & pTGLBUIDAS.fldSourceDomainUid & "|fldSourcePointerId=" & pTGLBUIDAS.fldSourcePointerId
                            Else
                                BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                                BGLBLogExt.TGLBLog.fldMessage = "Btrieve Error :" & lRetval.ToString & " inserting data in <GLBUIDAS>"
                                BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{C4827880-120F-43A0-8748-473185D5B8A5}")
                                BGLBLogExt.TGLBLog.fldFriendlyCode = 0
                                BGLBLogExt.TGLBLog.fldPosition = lPosition
                                BGLBLogExt.TGLBLog.fldInfo = "fldSourceDomainUid=" & pTGLBUIDAS.fldSourceDomainUid & "|fldSourcePointerId=" & pTGLBUIDAS.fldSourcePointerId
                            End If
                        End If
                    Else
                        ' Reached when the Guid lookup ends with a status other than 0 or 4. That
                        ' status becomes the return value.
                        BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                        BGLBLogExt.TGLBLog.fldMessage = "Btrieve Error :" & lRetval.ToString & " retrieving data from <GLBUIDAS>"
                        BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{A26A3107-A29B-4326-B26F-58CFF46D725D}")
                        BGLBLogExt.TGLBLog.fldFriendlyCode = 0
                        BGLBLogExt.TGLBLog.fldPosition = lPosition
                        BGLBLogExt.TGLBLog.fldInfo = "fldSourceDomainUid=" & pTGLBUIDAS.fldSourceDomainUid & "|fldSourcePointerId=" & pTGLBUIDAS.fldSourcePointerId
                    End If

                End If
                'Inner Exception
                If lRetval <> 0 Then
                    ' Log is called only on a non-zero result. It writes the entry prepared above,
                    ' including the header fields when GetTable itself failed.
                    BGLBLogExt.Log(pException)
                End If
                Return lRetval
            Catch Exp As Exception
                ' The entry is cleared again here because the exception may have been raised while
                ' it was half filled.
                BGLBLogExt.TGLBLog.Clear()
                BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
                BGLBLogExt.TGLBLog.fldUserId = 0
                BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                BGLBLogExt.TGLBLog.fldClassName = "BGLBUIDASExt"
                BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
                BGLBLogExt.TGLBLog.fldException = New GLBExceptionBase(Exp)
                BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{04D898CA-9933-49FE-BE68-0906AC307E50}")
                BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
                BGLBLogExt.TGLBLog.fldPosition = lPosition
                BGLBLogExt.Log(pException)
                ' pException is replaced after logging. The log call above still receives the
                ' exception object the caller passed in.
                pException = New GLBExceptionBase(Exp)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' All five Idx5 key segments must match exactly, including pUid. pOwnerTableId fills the
        ''' OwnerPointerId segment.
        ''' </summary>
        Public Shared Function GetUidByOwnerUid(ByRef pOwnerDomainUid As String,
                                                ByRef pOwnerPointerTable As String,
                                                ByRef pOwnerPointerCd As String,
                                                ByRef pOwnerTableId As Long,
                                                pUid As Guid,
                                                ByRef pTGLBUIDAS As WellaVan.EXT.TGLBUIDASExt,
                                                ByRef pException As GLBExceptionBase) As Int16
            Dim lDGLBUIDAS As tblGLBUIDAS
            Dim lRetval As Int16
            Dim lPosition As String

            lPosition = "?.?"

            Try
                lPosition = "1.0"
                BGLBLogExt.TGLBLog.Clear()
                BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
                BGLBLogExt.TGLBLog.fldUserId = 0
                BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                BGLBLogExt.TGLBLog.fldClassName = "BGLBUIDASExt"
                BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString

                lPosition = "1.1"
                lDGLBUIDAS = New tblGLBUIDAS
                lRetval = CORE.GLBSharedCore.GetTable(DomainInfo.DomainUid, DomainInfo.DomainUid, "", "GLBUIDAS.lxd", lDGLBUIDAS, GLBDomainInfo.GetClientId(), pException)
                If (lRetval = 0) AndAlso (lDGLBUIDAS IsNot Nothing) Then
                    lPosition = "1.2"
                    lDGLBUIDAS.Keys.Idx5.sgm00_OwnerDomainUid = pOwnerDomainUid
                    lDGLBUIDAS.Keys.Idx5.sgm01_OwnerPointerTable = pOwnerPointerTable
                    lDGLBUIDAS.Keys.Idx5.sgm02_OwnerPointerCd = pOwnerPointerCd
                    lDGLBUIDAS.Keys.Idx5.sgm03_OwnerPointerId = pOwnerTableId
                    lDGLBUIDAS.Keys.Idx5.sgm04_UID = pUid
                    ' Only an exact match on the full Idx5 key returns status 0. A partial match
                    ' on the owner fields alone gives status 4.
                    lRetval = lDGLBUIDAS.btrGetEqual(tblGLBUIDAS.KeyName.Idx5, GLBDomainInfo.GetClientId)
                    lPosition = "1.3"
                    Select Case lRetval
                        Case 0
                            lPosition = "1.4"
                            ' pTGLBUIDAS is replaced by a new object filled from the record, so
                            ' any fields the caller set on the old one are lost.
                            pTGLBUIDAS = FillTypeShared(lDGLBUIDAS, pException)
                        ' Status 4 (not found) sets no error fields and leaves pTGLBUIDAS
                        ' unchanged. It is still returned as 4, and the non-zero check below still
                        ' calls Log.
                        Case 4
                            lPosition = "1.5"
                        Case Else
                            ' Any other Btrieve status is logged with every key value. pUid is
                            ' written in "B" format, with braces.
                            BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                            BGLBLogExt.TGLBLog.fldMessage = "Btrieve Error :" & lRetval.ToString & " retrieving data from <GLBUIDAS>"
                            BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{AE742779-17C5-4773-BCE0-7FC7CDB2D03B}")
                            BGLBLogExt.TGLBLog.fldFriendlyCode = 0
                            BGLBLogExt.TGLBLog.fldPosition = lPosition
                            BGLBLogExt.TGLBLog.fldInfo = "pOwnerDomainUid=" & pOwnerDomainUid & "|pOwnerPointerTable=" & pOwnerPointerTable & "|pOwnerPointerCd=" & pOwnerPointerCd & "|pOwnerTableId=" & pOwnerTableId & "|pUid=" & pUid.ToString("B")
                    End Select
                End If
                'Inner Exception
                If lRetval <> 0 Then
                    BGLBLogExt.Log(pException)
                End If

                Return lRetval

            Catch Exp As Exception
                BGLBLogExt.TGLBLog.Clear()
                BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
                BGLBLogExt.TGLBLog.fldUserId = 0
                BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                BGLBLogExt.TGLBLog.fldClassName = "BGLBUIDASExt"
                BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
                BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
                BGLBLogExt.TGLBLog.fldException = New GLBExceptionBase(Exp)
                BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{C91018A7-BAEE-47A9-A111-D647C8145E3A}")
                BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
                BGLBLogExt.TGLBLog.fldPosition = lPosition
                BGLBLogExt.Log(pException)
                pException = New GLBExceptionBase(Exp)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Copies every column into a new TGLBUIDASExt. String columns are trimmed; Guid, id, state
        ''' and number columns are copied as they are.
        ''' </summary>
        Protected Shared Function FillTypeShared(pDGLBUIDAS As tblGLBUIDAS, ByRef pException As GLBExceptionBase) As GLBTypeBase
            Dim lTGLBUIDAS As New WellaVan.EXT.TGLBUIDASExt

            lTGLBUIDAS.fldSourceDomainUid = pDGLBUIDAS.fldSourceDomainUid.Trim
            lTGLBUIDAS.fldSourcePointerTable = pDGLBUIDAS.fldSourcePointerTable.Trim
            lTGLBUIDAS.fldSourcePointerCd = pDGLBUIDAS.fldSourcePointerCd.Trim
            lTGLBUIDAS.fldSourcePointerId = pDGLBUIDAS.fldSourcePointerId
            lTGLBUIDAS.fldOwnerDomainUid = pDGLBUIDAS.fldOwnerDomainUid.Trim
            lTGLBUIDAS.fldOwnerPointerTable = pDGLBUIDAS.fldOwnerPointerTable.Trim
            lTGLBUIDAS.fldOwnerPointerCd = pDGLBUIDAS.fldOwnerPointerCd.Trim
            lTGLBUIDAS.fldOwnerPointerId = pDGLBUIDAS.fldOwnerPointerId
            lTGLBUIDAS.fldUID = pDGLBUIDAS.fldUID
            lTGLBUIDAS.fldStateCd = pDGLBUIDAS.fldStateCd
            lTGLBUIDAS.fldRemark = pDGLBUIDAS.fldRemark.Trim
            lTGLBUIDAS.fldParamNumber = pDGLBUIDAS.fldParamNumber
            lTGLBUIDAS.fldDummy200 = pDGLBUIDAS.fldDummy200.Trim

            Return lTGLBUIDAS
        End Function

        ''' <summary>
        ''' Copies the same columns in the opposite direction without trimming.
        ''' </summary>
        Protected Shared Sub FillRecordShared(pType As GLBTypeBase, pDGLBUIDAS As tblGLBUIDAS, ByRef pException As GLBExceptionBase)
            ' The implicit narrowing from GLBTypeBase expects pType to be a TGLBUIDASExt.
            ' GenerateUid passes one.
            Dim lTGLBUIDAS As WellaVan.EXT.TGLBUIDASExt = pType

            pDGLBUIDAS.fldSourceDomainUid = lTGLBUIDAS.fldSourceDomainUid
            pDGLBUIDAS.fldSourcePointerTable = lTGLBUIDAS.fldSourcePointerTable
            pDGLBUIDAS.fldSourcePointerCd = lTGLBUIDAS.fldSourcePointerCd
            pDGLBUIDAS.fldSourcePointerId = lTGLBUIDAS.fldSourcePointerId
            pDGLBUIDAS.fldOwnerDomainUid = lTGLBUIDAS.fldOwnerDomainUid
            pDGLBUIDAS.fldOwnerPointerTable = lTGLBUIDAS.fldOwnerPointerTable
            pDGLBUIDAS.fldOwnerPointerCd = lTGLBUIDAS.fldOwnerPointerCd
            pDGLBUIDAS.fldOwnerPointerId = lTGLBUIDAS.fldOwnerPointerId
            pDGLBUIDAS.fldUID = lTGLBUIDAS.fldUID
            pDGLBUIDAS.fldStateCd = lTGLBUIDAS.fldStateCd
            pDGLBUIDAS.fldRemark = lTGLBUIDAS.fldRemark
            pDGLBUIDAS.fldParamNumber = lTGLBUIDAS.fldParamNumber
            pDGLBUIDAS.fldDummy200 = lTGLBUIDAS.fldDummy200
        End Sub

#End Region

#End Region

    End Class
End Namespace
