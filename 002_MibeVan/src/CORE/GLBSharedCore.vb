Imports LyBTRCOM
Imports MibeVan.BASE
Imports WellaVan

Namespace CORE
    ''' <summary>
    ''' Base of the B... table classes: opens their record-manager tables in the data folder
    ''' the mode gives, and builds tree items.
    ''' </summary>
    Public Class GLBSharedCore
        Inherits GLBCore

        ''' <summary>
        ''' Overload that supplies GLBDomainInfo.GetClientId as the client id and passes every other
        ''' argument unchanged to the overload below.
        ''' </summary>
        Public Shared Function GetTable(Of T As {BtrTable, New})(ByVal pDomainUid As String, ByVal pTableDomainUid As String, ByVal pExtra As String, ByVal pFileName As String, ByRef pTable As T, ByRef pException As GLBExceptionBase) As Short
            Return GetTable(pDomainUid, pTableDomainUid, pExtra, pFileName, pTable, GLBDomainInfo.GetClientId, pException)
        End Function

        ''' <summary>
        ''' Creates the table when it is Nothing, points it at pFileName in the data folder of the
        ''' table's domain (BGLBSetting.DataPath for the GLB domain itself) and opens it.
        ''' Returns 0 or the record manager's status, -1 on an exception.
        ''' </summary>
        Public Shared Function GetTable(Of T As {BtrTable, New})(ByVal pDomainUid As String, ByVal pTableDomainUid As String, ByVal pExtra As String, ByVal pFileName As String, ByRef pTable As T, ByVal pClientId As Byte(), ByRef pException As GLBExceptionBase) As Short
            ' lPosition names the step reached, 1.0 before the domain lookup and 1.1 from then on,
            ' and it goes into the exception so a failure can be located.
            Dim lPosition As String = "1.0"
            Try
                Dim lFolder As String = BGLBSetting.DataPath
                ' A domain lookup is needed only for a foreign domain uid; a matching uid never
                ' reads GLBDomai.
                If pTableDomainUid <> DomainInfo.DomainUid Then
                    lPosition = "1.1"
                    Dim lDomai As GLBDomai = Nothing
                    Dim lRetVal As Short = BGLBDomai.GetGLBDomai(pTableDomainUid, lDomai, pClientId, pException)
                    ' A non-zero lookup status is returned as it is, before pTable is created or
                    ' touched.
                    If lRetVal <> 0 Then Return lRetVal
                    lFolder = lDomai.fldDomainPathData
                End If
                Return OpenTable(lFolder, pExtra, pFileName, pTable, pClientId)
            Catch ex As Exception
                ' Any exception, including one from Path.Combine on a Nothing part, ends as -1
                ' with pException set, and pTable may already have been created by then.
                pException = New GLBExceptionBase(ex, "GetTable", lPosition)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' As GetTable, in the data folder of the customer that GLBDbPth names by pCustomerModeCd
        ''' (CUSTOMERID, CUSTOMERUID or CUSTOMERREFERENCE) and pCustomerValue.
        ''' </summary>
        Public Shared Function GetTableCorporate(Of T As {BtrTable, New})(ByVal pDomainUid As String, ByVal pTableDomainUid As String, ByVal pCustomerModeCd As String, ByVal pCustomerValue As String, ByVal pExtra As String, ByVal pFileName As String, ByRef pTable As T, ByVal pClientId As Byte(), ByRef pException As GLBExceptionBase) As Short
            Dim lPosition As String = "1.0"
            Try
                Dim lDbPth As WellaVan.EXT.TGLBDbpthExt = Nothing
                Dim lRetVal As Short = BGLBDbPth.GetGLBDbPth(pCustomerModeCd, pCustomerValue, lDbPth, pClientId, pException)
                ' A failed customer lookup returns its status and leaves the table untouched.
                If lRetVal <> 0 Then Return lRetVal
                lPosition = "1.1"
                ' Unlike in GetTable, the stored path goes through BGLBSetting.Parse before it is
                ' used as the folder.
                Return OpenTable(BGLBSetting.Parse(lDbPth.fldDataPath), pExtra, pFileName, pTable, pClientId)
            Catch ex As Exception
                pException = New GLBExceptionBase(ex, "GetTableCorporate", lPosition)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Shared by both getters. pTable is ByRef, so a table created here reaches the caller, and
        ''' DataPath is replaced on every call, dropping the bare file name that the table's
        ''' constructor set.
        ''' </summary>
        Private Shared Function OpenTable(Of T As {BtrTable, New})(ByVal pFolder As String, ByVal pExtra As String, ByVal pFileName As String, ByRef pTable As T, ByVal pClientId As Byte()) As Short
            If pTable Is Nothing Then pTable = New T
            ' Path.Combine joins the three parts: Data, INV and X.lxd give Data\INV\X.lxd. An
            ' empty extra part is skipped, and a rooted later part discards the parts before it.
            pTable.DataPath = IO.Path.Combine(pFolder, pExtra, pFileName)
            Return pTable.btrOpen(BtrTable.OpenModes.GLBNormal, pClientId)
        End Function

        Protected Shared Function FillTreeItem(ByVal pItemId As Integer, ByVal pDomainUid As String, ByVal pPointerCd As String, ByVal pPointerId As Long, ByVal pParameters As String, ByVal pItems As TreeItemColl, ByVal pItemIcon As System.Windows.Media.ImageSource, ByVal pInfoDisplay1 As String, ByVal pIsExpanded As Boolean, ByVal pIsSelected As Boolean, ByVal pIsEnabled As Boolean, ByVal pIsSystem As Boolean) As TreeItemBase
            ' InfoDisplay2 to InfoDisplay4 always start empty, and the lock icon is loaded at size
            ' 16 for every item, whatever the flags.
            Return New TreeItemBase With {.ItemId = pItemId, .DomainUid = pDomainUid, .PointerCd = pPointerCd, .PointerId = pPointerId,
                .Parameters = pParameters, .Items = pItems, .ItemIcon = pItemIcon, .InfoDisplay1 = pInfoDisplay1,
                .InfoDisplay2 = String.Empty, .InfoDisplay3 = String.Empty, .InfoDisplay4 = String.Empty, .IsExpanded = pIsExpanded,
                .IsSelected = pIsSelected, .IsEnabled = pIsEnabled, .IsSystem = pIsSystem,
                .LockIcon = GLBResource.ConvertUri("LyBAS01S", "treeitem-locked", 16)}
        End Function

    End Class
End Namespace
