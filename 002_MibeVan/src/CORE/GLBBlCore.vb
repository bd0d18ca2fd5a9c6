' Abstract base for table-backed business objects tied to a domain. Each public constructor first
' stores the optional client id. It then assigns DomainUid, whose setter resolves DataPath from
' the configured GLB mode, and may override DataPath and IsSynchronized. Last it calls
' Constructor, which runs InitTable and then OpenTable. Dispose calls CloseTable. Derived classes
' supply these table operations and the FillType and FillRecord conversions to and from
' GLBTypeBase values. The FillTreeItem overloads build TreeItemBase nodes; the shorter ones fill
' in fixed defaults and then call the full overload.
Imports System.IO
Imports LyBTRCOM
Imports LyGLB00D
Imports LyGLB00T
Imports MibeVan.EXT
Imports WellaVan
Imports WellaVan.EXT
Imports WellaVan.TYPES

Namespace CORE
Public MustInherit Class GLBBlCore
    Inherits GLBCore
    Implements IDisposable

    Protected pvDomainUid As String = String.Empty
    Private pvIsSyncronized As Boolean = False

    ''' <summary>
    ''' Only the CORPORATE branch of the DomainUid setter reads these two, as the keys of the
    ''' GLBDBPTH lookup, so they must already hold their values when DomainUid is assigned in that
    ''' mode.
    ''' </summary>
    Private pvCustomerModeCd As String
    Private pvCustomerValue As String

    Private pvCanClearTable As Boolean

    ''' <summary>
    ''' Constructor runs InitTable and then OpenTable, and Dispose runs CloseTable. All of them
    ''' report failure through the ByRef exception, and the Short-returning ones also through their
    ''' code.
    ''' </summary>
    Public MustOverride Sub InitTable(ByRef pException As GLBExceptionBase)
    Protected MustOverride Function OpenTable(ByRef pException As GLBExceptionBase) As Short
    Protected MustOverride Function CloseTable(ByRef pException As GLBExceptionBase) As Short
    Public MustOverride Function LockTable(ByRef pException As GLBExceptionBase) As Short

    ''' <summary>
    ''' FillType produces a GLBTypeBase and FillRecord takes one; nothing in this class calls
    ''' either, so derived classes decide when they run.
    ''' </summary>
    Protected MustOverride Function FillType(ByRef pException As GLBExceptionBase) As GLBTypeBase
    Protected MustOverride Sub FillRecord(ByVal pType As GLBTypeBase, ByRef pException As GLBExceptionBase)

    Protected Overridable Property Owner As String = String.Empty

    ''' <summary>
    ''' Assigning a domain uid also resolves DataPath; exceptions raised during the lookup are
    ''' caught and logged here instead of reaching the caller, and DataPath keeps its previous value
    ''' when resolution fails.
    ''' </summary>
    Protected Overridable Property DomainUid As String
        Get
            Return pvDomainUid
        End Get

        Set(value As String)
            ' The new value is stored before any lookup because the lookups read it back through
            ' the getter, and it stays stored even when resolution fails.
            pvDomainUid = value

            Dim lReturnCode As Short
            Dim lException As New GLBExceptionBase
            Dim lPosition As String = "?.?"
            Dim lTGLBDbpth As TGLBDbpthExt
            Dim lMethodName As String = String.Empty

            Try

                lPosition = "1.0"

                ' Upper-casing makes the match case-insensitive, e.g. a configured "corporate"
                ' selects the CORPORATE branch.
                Dim lMode = BGLBSetting.Mode.ToUpper

                ' Only the three names below are accepted; any other value throws into the local
                ' Catch and is logged with code -1.
                Select Case lMode
                    Case "COMPANY"
                        ' USE THE DOMAIN PATH DEFINED IN THE DOMAIN.BCF
                        ' SAME AS MACHINE
                        lPosition = "2.0"
                        lReturnCode = BGLBDomai.GetGLBDomai(DomainUid, TGLBDomai, lException)

                        If lReturnCode = 0 Then
                            lPosition = "2.1"
                            Me.DataPath = BGLBSetting.Parse(TGLBDomai.fldDomainPathData)
                        Else
                            lPosition = "2.2"
                            Throw New Exception(String.Format("Domain not found '{0}' [{1} mode]", DomainUid, BGLBSetting.Mode.ToUpper))
                        End If

                    Case "CORPORATE"
                        ' GET THE DOMAIN ENTRY FROM THE GLBDBPTH TABLE
                        ' USE THE PARTICULAR SAVED LOCATION
                        lPosition = "3.0"
                        lTGLBDbpth = New TGLBDbpthExt()
                        lPosition = "3.1"
                        ' A non-zero code here is not thrown and leaves DataPath unchanged; it
                        ' falls through to the Finally block, which aborts the transaction and
                        ' logs it as ERROR when the code is above -100.
                        lReturnCode = BGLBDbPth.GetGLBDbPth(pvCustomerModeCd, pvCustomerValue, lTGLBDbpth, lException)

                        If lReturnCode = 0 Then
                            'REPLACE THE DOMAINUID DATA LOCATION WITH THE UID 
                            'FROM THE DOMAIN DBPTH TABLE
                            lPosition = "3.2"
                            lReturnCode = BGLBDomai.GetGLBDomaiCorporate(DomainUid, lTGLBDbpth.fldDataPath, TGLBDomai, lException)

                            If lReturnCode = 0 Then
                                lPosition = "3.3"
                                Me.DataPath = BGLBSetting.Parse(TGLBDomai.fldDomainPathData)
                            Else
                                'THROW AN EXCEPTION IF THE DOMAIN IS NOT FOUND
                                lPosition = "3.4"
                                Throw New Exception(String.Format("Domain not found '{0}' [{1} mode]", DomainUid, BGLBSetting.Mode.ToUpper))
                            End If
                        End If
                    Case "MACHINE"
                        ' USE THE DOMAIN PATH DEFINED IN THE DOMAIN.BCF
                        ' SAME AS COMPANY
                        lPosition = "4.0"
                        lReturnCode = BGLBDomai.GetGLBDomai(DomainUid, TGLBDomai, lException)

                        If lReturnCode = 0 Then
                            lPosition = "4.1"
                            Me.DataPath = BGLBSetting.Parse(TGLBDomai.fldDomainPathData)
                        Else
                            lPosition = "4.2"
                            Throw New Exception(String.Format("Domain not found '{0}' [{1} mode]", DomainUid, BGLBSetting.Mode.ToUpper))
                        End If

                    Case Else
                        lPosition = "5.0"
                        Throw New Exception(String.Format("Invalid GLB.Mode {0} valid values are 'MACHINE', 'COMPANY' or 'CORPORATE'.", BGLBSetting.Mode.ToUpper))
                End Select

            Catch ex As Exception
                ' Every exception in the lookup ends here, including the "Domain not found" and
                ' invalid-mode ones thrown above, and becomes code -1, which the Finally block
                ' logs.
                lException = New GLBExceptionBase(ex)
                lReturnCode = -1
            Finally
                ' Codes of 0 and of -100 and below are not logged. Any other code first aborts the
                ' transaction for ClientId, which is why constructors assign ClientId before
                ' DomainUid.
                If lReturnCode > -100 AndAlso lReturnCode <> 0 Then
                    Session.AbortTrans(ClientId)
                    BGLBLogExt.TGLBLog.Clear()
                    BGLBLogExt.TGLBLog.fldDomainUid = DomainInfo.DomainUid
                    BGLBLogExt.TGLBLog.fldUserId = 0
                    BGLBLogExt.TGLBLog.fldExecutable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                    BGLBLogExt.TGLBLog.fldClassName = Me.GetType().FullName
                    ' Inside this setter the reflected method name is set_DomainUid.
                    BGLBLogExt.TGLBLog.fldMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
                    ' Code -1 marks a caught exception, whose details are recorded; other non-zero
                    ' codes come from a failed lookup return and carry no exception text.
                    If lReturnCode = -1 Then
                        BGLBLogExt.TGLBLog.fldTypeCd = "EXCEPTION"
                        BGLBLogExt.TGLBLog.fldException = lException.Exception
                        BGLBLogExt.TGLBLog.fldMessage = "Exception occurred"
                    Else
                        BGLBLogExt.TGLBLog.fldTypeCd = "ERROR"
                        BGLBLogExt.TGLBLog.fldMessage = "Error occurred"
                    End If
                    BGLBLogExt.TGLBLog.fldUniqueLocation = New Guid("{EB08BD7C-B36E-4461-AE1B-5C8457904171}")
                    BGLBLogExt.TGLBLog.fldFriendlyCode = lReturnCode
                    ' lMethodName stays empty in this setter, so the position reads e.g. "3.4|"
                    ' for a CORPORATE domain that GetGLBDomaiCorporate could not find.
                    BGLBLogExt.TGLBLog.fldPosition = lPosition & "|" & lMethodName
                    BGLBLogExt.TGLBLog.fldInfo = ""

                    BGLBLogExt.Log(lException)
                End If
            End Try

        End Set
    End Property

    Public Property CanClearTable As Boolean
        Get
            Return pvCanClearTable
        End Get
        Set(value As Boolean)
            pvCanClearTable = value
        End Set
    End Property

    Public Property CustomerModeCd As String
        Get
            Return pvCustomerModeCd
        End Get
        Set(value As String)
            pvCustomerModeCd = value
        End Set
    End Property

    Public Property CustomerValue As String
        Get
            Return pvCustomerValue
        End Get
        Set(value As String)
            pvCustomerValue = value
        End Set
    End Property


    ''' <summary>
    ''' Passed to the domain lookups in the DomainUid setter; its fldDomainPathData is then parsed
    ''' into DataPath.
    ''' </summary>
    Protected Overridable Property TGLBDomai As GLBDomai

    Public Overridable Property DataPath As String = String.Empty

    Public Overridable Property FileName As String = String.Empty

    ''' <summary>
    ''' Used to abort the session transaction when DomainUid resolution fails; it stays Nothing for
    ''' constructors that take no client id.
    ''' </summary>
    Protected Overridable Property ClientId As Byte()

    ''' <summary>
    ''' Two constructors set this before Constructor runs, so InitTable and OpenTable already see
    ''' the chosen value.
    ''' </summary>
    Public Property IsSynchronized As Boolean

    ''' <summary>
    ''' Leaves DomainUid, DataPath and the table untouched; no domain lookup runs and nothing is
    ''' opened.
    ''' </summary>
    Protected Sub New()

    End Sub


    ''' <summary>
    ''' DomainUid is assigned before Constructor so that DataPath is already resolved when InitTable
    ''' and OpenTable run.
    ''' </summary>
    Public Sub New(ByVal pDomainUid As String, ByRef pException As GLBExceptionBase)
        DomainUid = pDomainUid

        Constructor(pException)
    End Sub

    Public Sub New(ByVal pDomainUid As String, ByVal pDataPath As String, ByRef pException As GLBExceptionBase)


        DomainUid = pDomainUid
        ' Assigned after DomainUid, so the explicit path replaces the one the setter resolved and
        ' the table opens under pDataPath.
        Me.DataPath = pDataPath
        Constructor(pException)
    End Sub

    Public Sub New(ByVal pClientId As Byte(), ByVal pDomainUid As String, ByRef pException As GLBExceptionBase)

        Me.ClientId = pClientId
        DomainUid = pDomainUid
        Constructor(pException)
    End Sub

    Public Sub New(ByVal pClientId As Byte(), ByVal pDomainUid As String, ByVal pDataPath As String, ByRef pException As GLBExceptionBase)

        Me.ClientId = pClientId
        DomainUid = pDomainUid
        Me.DataPath = pDataPath
        Constructor(pException)
    End Sub

    Public Sub New(ByVal pClientId As Byte(), ByVal pDomainUid As String, ByVal pIsScynchronized As Boolean, ByRef pException As GLBExceptionBase)

        Me.ClientId = pClientId
        DomainUid = pDomainUid
        IsSynchronized = pIsScynchronized
        Constructor(pException)
    End Sub

    Public Sub New(ByVal pClientId As Byte(), ByVal pDomainUid As String, ByVal pdataPath As String, ByVal pIsScynchronized As Boolean, ByRef pException As GLBExceptionBase)

        Me.ClientId = pClientId
        DomainUid = pDomainUid
        IsSynchronized = pIsScynchronized
        ' DataPath is again set after DomainUid, so pdataPath wins over the resolved domain path.
        Me.DataPath = pdataPath
        Constructor(pException)
    End Sub

    ''' <summary>
    ''' Runs InitTable and then OpenTable, both with the caller's pException; the OpenTable code is
    ''' not passed on, so callers judge success from pException.
    ''' </summary>
    Protected Overridable Sub Constructor(ByRef pException As GLBExceptionBase)
        Dim lReturnCode As Short
        Dim lException As GLBExceptionBase = New GLBExceptionBase

        InitTable(pException)
        lReturnCode = OpenTable(pException)

    End Sub

    ''' <summary>
    ''' Closes the table with a local exception holder, so close failures are not reported to the
    ''' caller.
    ''' </summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Dim lException As GLBExceptionBase = New GLBExceptionBase
        Dim lReturnCode As Short

        lReturnCode = CloseTable(lException)
    End Sub

    Public Function Synchronize(ByVal pFilename As String, ByVal pOpCode As Integer, ByVal pKeyLength As Short, ByVal pKeyBufferArray() As Byte, ByVal pDataBufferLength As Short, ByVal pDataBufferArray() As Byte) As Short

        Return 0
    End Function


#Region "TreeItem Functions"

    ''' <summary>
    ''' Copies each argument onto a new TreeItemBase without checking it; pItems is assigned exactly
    ''' as passed.
    ''' </summary>
    Protected Function FillTreeItem(ByVal pItemId As Integer, ByVal pDomainUid As String, ByVal pPointerCd As String, ByVal pPointerId As Long, ByVal pParameters As String, ByVal pItems As TreeItemColl, ByVal pItemIcon As System.Windows.Media.ImageSource, ByVal pInfoDisplay1 As String, ByVal pInfoDisplay2 As String, ByVal pInfoDisplay3 As String, ByVal pInfoDisplay4 As String, ByVal pIsSelected As Boolean, ByVal pIsEnabled As Boolean, ByVal pIsExpanded As Boolean, ByVal pCanSave As Boolean, ByVal pCanCut As Boolean, ByVal pCanEdit As Boolean, ByVal pLockToolTip As String, ByVal pLockIcon As System.Windows.Media.ImageSource, ByVal pIsLocked As Boolean, ByVal pIsSystem As Boolean) As TreeItemBase
        Dim lTreeItem As New TreeItemBase

        lTreeItem.ItemId = pItemId
        lTreeItem.CanCut = pCanCut
        lTreeItem.CanEdit = pCanEdit
        lTreeItem.CanSave = pCanSave
        lTreeItem.DomainUid = pDomainUid
        lTreeItem.InfoDisplay1 = pInfoDisplay1
        lTreeItem.InfoDisplay2 = pInfoDisplay2
        lTreeItem.InfoDisplay3 = pInfoDisplay3
        lTreeItem.InfoDisplay4 = pInfoDisplay4
        lTreeItem.IsEnabled = pIsEnabled
        lTreeItem.IsExpanded = pIsExpanded
        lTreeItem.IsLocked = pIsLocked
        lTreeItem.IsSelected = pIsSelected
        lTreeItem.ItemIcon = pItemIcon
        lTreeItem.Items = pItems
        lTreeItem.LockIcon = pLockIcon
        lTreeItem.LockToolTip = pLockToolTip
        lTreeItem.Parameters = pParameters
        lTreeItem.PointerCd = pPointerCd
        lTreeItem.PointerId = pPointerId
        lTreeItem.IsSystem = pIsSystem

        Return lTreeItem
    End Function

    ''' <summary>
    ''' Shorter form for read-only nodes: CanSave, CanCut and CanEdit become False, LockToolTip
    ''' Nothing, and the lock icon the treeitem-locked resource from LyBAS01S.
    ''' </summary>
    Protected Function FillTreeItem(ByVal pItemId As Integer, ByVal pDomain As String, ByVal pPointerCd As String, ByVal pPointerId As Long, ByVal pParameters As String, ByVal pItems As TreeItemColl, ByVal pItemIcon As System.Windows.Media.ImageSource, ByVal pInfoDisplay1 As String, ByVal pInfoDisplay2 As String, ByVal pInfoDisplay3 As String, ByVal pInfoDisplay4 As String, ByVal pIsExpanded As Boolean, ByVal pIsSelected As Boolean, ByVal pIsEnabled As Boolean, ByVal pIsLocked As Boolean, ByVal pIsSystem As Boolean) As TreeItemBase
        Dim lTreeItem As New TreeItemBase

        ' This overload takes pIsExpanded before pIsSelected and pIsEnabled, while the full
        ' overload expects pIsSelected, pIsEnabled, pIsExpanded; the call reorders them by name,
        ' so callers follow this overload's own order.
        lTreeItem = FillTreeItem(pItemId, pDomain, pPointerCd, pPointerId, pParameters, pItems, pItemIcon, pInfoDisplay1, pInfoDisplay2, pInfoDisplay3, pInfoDisplay4, pIsSelected, pIsEnabled, pIsExpanded, False, False, False, Nothing, GLBResource.ConvertUri("LyBAS01S", "treeitem-locked", 16), pIsLocked, pIsSystem)

        Return lTreeItem
    End Function

    ''' <summary>
    ''' Single-text variant: InfoDisplay2 to InfoDisplay4 become empty strings and IsLocked False,
    ''' with the same read-only defaults as the previous overload.
    ''' </summary>
    Protected Function FillTreeItem(ByVal pItemId As Integer, ByVal pDomainUid As String, ByVal pPointerCd As String, ByVal pPointerId As Long, ByVal pParameters As String, ByVal pItems As TreeItemColl, ByVal pItemIcon As System.Windows.Media.ImageSource, ByVal pInfoDisplay1 As String, ByVal pIsExpanded As Boolean, ByVal pIsSelected As Boolean, ByVal pIsEnabled As Boolean, ByVal pIsSystem As Boolean) As TreeItemBase
        Dim lTreeItem As New TreeItemBase

        lTreeItem = FillTreeItem(pItemId, pDomainUid, pPointerCd, pPointerId, pParameters, pItems, pItemIcon, pInfoDisplay1, String.Empty, String.Empty, String.Empty, pIsSelected, pIsEnabled, pIsExpanded, False, False, False, Nothing, GLBResource.ConvertUri("LyBAS01S", "treeitem-locked", 16), False, pIsSystem)

        Return lTreeItem
    End Function


#End Region

End Class

End Namespace
