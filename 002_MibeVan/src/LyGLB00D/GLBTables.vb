Imports LyBTRCOM

' Record classes of the GLB tables on the Btrieve record manager: one .lxd file per table,
' fields fld<Name>, keys Keys.Idx<n> with segments sgmNN_<Name> over those fields.
Namespace Global.LyGLB00D

    Public Class tblGLBDomai
        Inherits BtrTable

        ''' <summary>
        ''' Idx1_tblGLBDomai and Idx1 share the value 1, so either name selects the uid key.
        ''' </summary>
        Public Enum KeyName
            Idx0_tblGLBDomai = 0
            Idx1_tblGLBDomai = 1
            Idx1 = 1
        End Enum

        Public Class KeyBuffer
            Public Idx0 As New Key0, Idx1 As New Key1
            ''' <summary>
            ''' Key0 holds an Int32 domain id and Key1 a String uid, matching fldDomainId and
            ''' fldDomainUid; the uid segment starts as String.Empty rather than Nothing.
            ''' </summary>
            Public Class Key0 : Public sgm00_DomainId As Int32 : End Class
            Public Class Key1 : Public sgm00_DomainUid As String = String.Empty : End Class
        End Class

        Public Keys As New KeyBuffer
        ''' <summary>
        ''' fldDomainId is the record's only numeric field and the Int32 that key 0 is built on.
        ''' </summary>
        Public fldDomainId As Int32
        Public fldDomainUid, fldDomainStateCd, fldDomainTitle, fldDomainDescription, fldDomainVersion,
               fldDomainPathProgram, fldDomainPathData, fldDomainDllStyle, fldDomainDllBusiness, fldDomainDllTypes,
               fldDomainDllUC, fldDomainDllInter, fldDomainDllWC, fldDomainDllData, fldDomainShort, fldDomainTypeCd,
               fldDummy20 As String

        Public Sub New()
            ' The bare file name is only a default: a table opened through GLBSharedCore.OpenTable
            ' has its DataPath replaced by a full path.
            DataPath = "GLBDomai.lxd"
        End Sub
    End Class

    Public Class tblGLBDBPTH
        Inherits BtrTable

        ''' <summary>
        ''' One key for each way of naming a customer: the Int32 id on key 0, the uid on key 1 and
        ''' the reference on key 2.
        ''' </summary>
        Public Enum KeyName
            Idx0 = 0
            Idx1 = 1
            Idx2 = 2
        End Enum

        Public Class KeyBuffer
            Public Idx0 As New Key0, Idx1 As New Key1, Idx2 As New Key2
            Public Class Key0 : Public sgm00_CustomerId As Int32 : End Class
            Public Class Key1 : Public sgm00_CustomerUid As String = String.Empty : End Class
            Public Class Key2 : Public sgm00_CustomerReference As String = String.Empty : End Class
        End Class

        Public Keys As New KeyBuffer
        Public fldCustomerId As Int32
        ''' <summary>
        ''' fldDataPath is held as plain text; nothing in this class checks or resolves it.
        ''' </summary>
        Public fldCustomerUid, fldCustomerReference, fldDataPath, fldDummy200 As String

        Public Sub New()
            DataPath = "GLBDbPth.lxd"
        End Sub
    End Class

    Public Class tblGLBLOG
        Inherits BtrTable

        Public Enum KeyName
            ''' <summary>
            ''' A single key on fldLogId, which is an Int32, so ids above 2147483647 cannot be held.
            ''' </summary>
            Idx0 = 0
        End Enum

        Public Class KeyBuffer
            Public Idx0 As New Key0
            Public Class Key0 : Public sgm00_LogId As Int32 : End Class
        End Class

        Public Keys As New KeyBuffer
        Public fldLogId, fldUserId As Int32
        Public fldLogCreatedDt As DateTime
        Public fldLogTypeCd, fldDomainUid, fldLocation, fldLogMessage, fldLogInnerException, fldLogSource,
               fldLogStackTrace, fldLogCd, fldLogInfo, fldDummy20 As String

        Public Sub New()
            DataPath = "GLBLog.lxd"
        End Sub
    End Class

    Public Class tblGLBLOG2
        Inherits BtrTable

        Public Enum KeyName
            ''' <summary>
            ''' Only key 0 exists, named Idx0_GLBLog2 here and built on the Int32 fldId.
            ''' </summary>
            Idx0_GLBLog2 = 0
        End Enum

        Public Class KeyBuffer
            Public Idx0 As New Key0
            Public Class Key0 : Public sgm00_Id As Int32 : End Class
        End Class

        Public Keys As New KeyBuffer
        Public fldId, fldUserId As Int32
        Public fldUniqueLocation As Guid
        ''' <summary>
        ''' fldFriendlyCode is an Int16, holding -32768 to 32767.
        ''' </summary>
        Public fldFriendlyCode As Int16
        Public fldCreatedDt As DateTime
        Public fldTypeCd, fldSessionUid, fldDomainUid, fldMachine, fldExecutable, fldClassName, fldMethodName,
               fldPosition, fldMessage, fldInfo, fldValue, fldExMessage, fldExInner, fldExSource, fldExStackTrace,
               fldDummy200 As String

        Public Sub New()
            DataPath = "GLBLog2.lxd"
        End Sub
    End Class

    Public Class tblGLBUIDAS
        Inherits BtrTable

        Public Enum KeyName
            Idx0 = 0
            ''' <summary>
            ''' Only keys 0 and 5 are named; the enum jumps from 0 to 5, and the buffer offers Idx0
            ''' and Idx5 to match.
            ''' </summary>
            Idx5 = 5
        End Enum

        Public Class KeyBuffer
            Public Idx0 As New Key0, Idx5 As New Key5
            Public Class Key0 : Public sgm00_UID As Guid : End Class
            ''' <summary>
            ''' Key5 runs over the owner domain uid, table, code and id, then UID, so entries that
            ''' share one owner sit together and UID orders them within it.
            ''' </summary>
            Public Class Key5
                ''' <summary>
                ''' These three String segments start as Nothing, unlike the String segments of the
                ''' other key buffers, which start as String.Empty.
                ''' </summary>
                Public sgm00_OwnerDomainUid, sgm01_OwnerPointerTable, sgm02_OwnerPointerCd As String
                Public sgm03_OwnerPointerId As Int64
                Public sgm04_UID As Guid
            End Class
        End Class

        Public Keys As New KeyBuffer
        Public fldSourcePointerId, fldOwnerPointerId As Int64
        Public fldUID As Guid
        Public fldStateCd As Int16
        Public fldParamNumber As Int32
        Public fldSourceDomainUid, fldSourcePointerTable, fldSourcePointerCd, fldOwnerDomainUid, fldOwnerPointerTable,
               fldOwnerPointerCd, fldRemark, fldDummy200 As String

        Public Sub New()
            DataPath = "GLBUIDAS.lxd"
        End Sub
    End Class

End Namespace
