' Polls a stock service for the results of pending supplier stock requests and writes the returned
' quantities onto the articles and alternative articles in the open shopping carts.
' BeginGetStockResults walks ActiveStockRequestDict, fetching each pending request uid once per
' pass through EIF00_GetStockResultByRequestUid_V0. That method makes a blocking Thrift call on a
' worker thread. A request is dropped from the dictionary once its results look complete or it is
' older than five minutes. Option Compare Text makes the string equality tests below
' case-insensitive, so identifier matching ignores letter case.
Option Compare Text
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports LyAPP
Imports BriteVex
Imports LyAUT_TYPES
Imports EvdeTec
Imports LyFTP_TYPES
Imports WellaVan
Imports LyINI00
Imports NorriNix
Imports LyLOG00
Imports NorvaTo
Imports LyTRF_TYPES
Imports LyAUT01W
Imports System.Management
Imports System.Windows
Imports System.Reflection
Imports System.Runtime
Imports System.Net
Imports System.Web.UI
Imports Telerik.Windows.Controls.Reporting
Imports EvdeTec.TYPES
Imports Telerik.Windows.Controls.GridView.Cells
Imports Telerik.Windows.Controls.GridView
Imports Telerik.Windows.Controls
Imports EvdeTec.EXT
Imports EvdeTec.BASE
Imports EvraRio.EXT
Imports EvraRio.TYPES
Imports EvraRio.COLL
Imports System.ComponentModel.DataAnnotations
Imports BriteVex.EXT
Imports NorriNix.EXT
Imports NorriNix.COLL
Imports System.Collections.ObjectModel
Imports EF0030DOCUMENTViewer
Imports EvdeTec.COLL
Imports LyTRF03C_WMSExternal
Imports BTRF03ServiceSL
Imports BTRF03ServiceSL.EXT
Imports BTRF03ServiceSL.TYPES
Imports BTRF03ServiceSL.COLL
Imports TRF03_PriceComputerWrap

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Stock Information - Get result"

    ''' <summary>
    ''' Returns the return code of the last service reply handled, zero if no request was pending,
    ''' or -1 after any exception. Whatever happens, the Finally block starts GetStockResultsProcess
    ''' again if it is not enabled.
    ''' </summary>
    Private Async Function BeginGetStockResults() As Task(Of Short)
        Dim lActiveStockRequestUids As ObservableCollection(Of String)
        Dim llStockRequestTime As DateTime
        Dim lResponse As TEIFStockResultStruct
        Dim lStartTime As DateTime
        Dim lReturnValue As Short
        Dim lResultsAvailable As Boolean
        Dim lPosition As String = "?.?"
        Dim lActiveStockRequestUid As String
        Dim lIdentifiedItemStock As TEIFStockIdentifierStruct
        Dim llTShoppingCartType As TShoppingCartType

        Try
            lPosition = "1.0"
            ' Local to this call, so every pending request is queried again on the next call.
            lActiveStockRequestUids = New ObservableCollection(Of String)
            lPosition = "1.1"
            lPosition = "1.2"

            Dim lNewRequestFound = True
            While lNewRequestFound
                lPosition = "2.0"
                lPosition = "2.1"
                ' A request is picked only if its uid is not yet in lActiveStockRequestUids. A
                ' uid is added after each call, whatever its return code, and the loop ends once
                ' every key left in ActiveStockRequestDict is in that list.
                Dim lKVP = ActiveStockRequestDict.FirstOrDefault(Function(lItem) Not lActiveStockRequestUids.Contains(lItem.Key))
                If lKVP.Key IsNot Nothing Then
                    lActiveStockRequestUid = lKVP.Key
                    llStockRequestTime = lKVP.Value

                    lResponse = New TEIFStockResultStruct

                    lStartTime = Date.Now
                    lResponse = Await EIF00_GetStockResultByRequestUid_V0(lActiveStockRequestUid)
                    ' The uid is recorded below before the return code is checked, so a failing
                    ' request is not retried within this pass.
                    lReturnValue = lResponse.TGLBReturnStruct.ReturnCode
                    lActiveStockRequestUids.Add(lActiveStockRequestUid)
                    If lReturnValue = 0 Then

                        lPosition = "2.2"

                        ' Completeness starts as true and is cleared by any identifier whose call
                        ' state is neither 2 nor 9, or by an empty reply. For example, states {2,
                        ' 9} leave it true, but {2, 5} set it false.
                        lResultsAvailable = True
                        If lResponse.TEIFStockIdentifierStructColl.Count > 0 Then
                            For Each lIdentifiedItemStock In lResponse.TEIFStockIdentifierStructColl
                                lPosition = "2.1"
                                If lIdentifiedItemStock.TEIFStockCallState <> 2 AndAlso lIdentifiedItemStock.TEIFStockCallState <> 9 Then
                                    lPosition = "2.2"
                                    lResultsAvailable = False
                                End If
                            Next
                        Else
                            lResultsAvailable = False
                        End If

                        ' Only runs for a successful reply. Each cart item is matched to the reply
                        ' by article name, and its alternatives are matched the same way.
                        For Each llTShoppingCartType In TShoppingCartCollObs
                            lPosition = "3.0"
                            For Each llTShoppingCartItemType As TShoppingCartItemType In llTShoppingCartType.TShoppingCartItemCollObs
                                lPosition = "3.1"
                                ' FirstOrDefault takes the first identifier with a matching name,
                                ' so any later duplicate is ignored.
                                lIdentifiedItemStock = lResponse.TEIFStockIdentifierStructColl.FirstOrDefault(Function(lItem) lItem.Identifier = llTShoppingCartItemType.TArticle.Name)
                                If lIdentifiedItemStock IsNot Nothing Then

                                    ' Resetting to zero means each reply replaces the earlier
                                    ' supplier quantity rather than adding to it. Items with no
                                    ' matching identifier keep their old values.
                                    llTShoppingCartItemType.TArticle.QuantitySupplierStock = 0

                                    lPosition = "3.2"
                                    Select Case lIdentifiedItemStock.TEIFStockCallState
                                        Case TEnumIFStockCallState.TenuIFStockCallStateReceived, TEnumIFStockCallState.TenuIFStockCallStateOK
                                            lPosition = "3.3"
                                            ' The main article counts as checked with the supplier
                                            ' only when the reply carries at least one stock line.
                                            ' A received or OK state with no lines leaves the flag
                                            ' as it was.
                                            If lIdentifiedItemStock.TEIFStockInfoStructColl IsNot Nothing AndAlso lIdentifiedItemStock.TEIFStockInfoStructColl.Count > 0 Then
                                                lPosition = "3.4"
                                                For Each lTEIFStockInfoStruct In lIdentifiedItemStock.TEIFStockInfoStructColl
                                                    lPosition = "3.5"
                                                    ' Quantities from every stock line are summed. For
                                                    ' example, lines of 3 and 4 give a supplier stock of
                                                    ' 7.
                                                    llTShoppingCartItemType.TArticle.QuantitySupplierStock += lTEIFStockInfoStruct.QuantityInStock
                                                Next
                                                llTShoppingCartItemType.TArticle.StockCheckedWithSupplier = True
                                            End If
                                        Case TEnumIFStockCallState.TenuIFStockCallStateNothing, TEnumIFStockCallState.TenuIFStockCallStateError
                                            lPosition = "3.10"
                                            llTShoppingCartItemType.TArticle.StockCheckedWithSupplier = False
                                    End Select

                                    ' An article checked with the supplier that has no local,
                                    ' central or supplier stock gets its estimated delivery time
                                    ' cleared.
                                    If llTShoppingCartItemType.TArticle.StockCheckedWithSupplier AndAlso
                                   llTShoppingCartItemType.TArticle.QuantityLocalStock = 0 AndAlso
                                   llTShoppingCartItemType.TArticle.QuantityCentralStock = 0 AndAlso
                                   llTShoppingCartItemType.TArticle.QuantitySupplierStock = 0 Then
                                        lPosition = "3.15"
                                        llTShoppingCartItemType.TArticle.EstimatedDeliveryTime = String.Empty
                                    End If
                                End If

                                ' Alternatives follow the same steps as the main article, with one
                                ' difference: for them a received or OK state marks the article as
                                ' checked even when it has no stock lines.
                                If llTShoppingCartItemType.TArticle.Alters IsNot Nothing Then
                                    lPosition = "4.0"
                                    For Each lTARTARTICStruct As TArticleType In llTShoppingCartItemType.TArticle.Alters
                                        lPosition = "4.1"
                                        lIdentifiedItemStock = lResponse.TEIFStockIdentifierStructColl.FirstOrDefault(Function(lItem) lItem.Identifier = lTARTARTICStruct.Name)
                                        If lIdentifiedItemStock IsNot Nothing Then
                                            lPosition = "4.2"
                                            lTARTARTICStruct.QuantitySupplierStock = 0
                                            Select Case lIdentifiedItemStock.TEIFStockCallState
                                                Case TEnumIFStockCallState.TenuIFStockCallStateReceived, TEnumIFStockCallState.TenuIFStockCallStateOK
                                                    lPosition = "4.3"
                                                    If lIdentifiedItemStock.TEIFStockInfoStructColl IsNot Nothing AndAlso lIdentifiedItemStock.TEIFStockInfoStructColl.Count > 0 Then
                                                        lPosition = "4.4"
                                                        For Each lTEIFStockInfoStruct In lIdentifiedItemStock.TEIFStockInfoStructColl
                                                            lPosition = "4.5"
                                                            lTARTARTICStruct.QuantitySupplierStock += lTEIFStockInfoStruct.QuantityInStock
                                                        Next
                                                    End If
                                                    lTARTARTICStruct.StockCheckedWithSupplier = True
                                                Case TEnumIFStockCallState.TenuIFStockCallStateNothing, TEnumIFStockCallState.TenuIFStockCallStateError
                                                    lPosition = "4.10"
                                                    lTARTARTICStruct.StockCheckedWithSupplier = False
                                            End Select
                                            If lTARTARTICStruct.StockCheckedWithSupplier AndAlso
                                           lTARTARTICStruct.QuantityLocalStock = 0 AndAlso
                                           lTARTARTICStruct.QuantityCentralStock = 0 AndAlso
                                           lTARTARTICStruct.QuantitySupplierStock = 0 Then
                                                lPosition = "4.15"
                                                lTARTARTICStruct.EstimatedDeliveryTime = String.Empty
                                            End If
                                        End If
                                    Next
                                    ' Replaces the alternatives collection with a copy sorted by
                                    ' stock, most local first, then most central, then most
                                    ' supplier. For example, an alternative with local 2 comes
                                    ' before one with local 0 and central 5.
                                    llTShoppingCartItemType.TArticle.Alters = New TArticleCollObsType(llTShoppingCartItemType.TArticle.Alters.OrderByDescending(Function(lItem) lItem.QuantityLocalStock) _
                                                                                                                          .ThenByDescending(Function(lItem) lItem.QuantityCentralStock) _
                                                                                                                          .ThenByDescending(Function(lItem) lItem.QuantitySupplierStock))

                                End If
                            Next
                        Next
                    End If

                    ' The dictionary value is the request time, so a request older than five
                    ' minutes is treated as finished and is dropped even if its results are
                    ' incomplete.
                    If lKVP.Value.AddMinutes(5) < Date.Now Then
                        lPosition = "5.0"
                        lResultsAvailable = True
                    End If

                    If lResultsAvailable Then
                        lPosition = "5.1"
                        ' Removing the entry stops later passes from polling this uid. Entries
                        ' that are kept are polled again on the next call.
                        ActiveStockRequestDict.Remove(lKVP.Key)
                    End If
                Else
                    lPosition = "6.0"
                    ' No key is left that has not been handled in this pass, so the loop ends.
                    lNewRequestFound = False
                End If
            End While

        Catch lex As WebException
            ' Web failures and other exceptions are logged the same way under one location guid.
            ' FriendlyCode holds the last service return code, and Info holds the start time of
            ' the last service call and the time of the failure.
            Dim lDT As DateTime

            lDT = Date.Now
            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = lex
            TLog.UniqueLocation = New Guid("{97FF0ACF-EA74-4E64-ABF4-B48F8543AE6F}")
            TLog.FriendlyCode = lReturnValue
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLog.Info = String.Format("lStartTime:{0}|lEndTime:{1}", lStartTime.ToString("HH:mm:ss.fff"), lDT.ToString("HH:mm:ss.fff"))
            TLogCollObs.Add(TLog)
            ' Abandons the rest of the pass; requests not yet reached stay in the dictionary.
            lReturnValue = -1

        Catch ex As Exception
            Dim lDT As DateTime

            lDT = Date.Now
            TLog = New TLogType
            TLog.Executable = Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{97FF0ACF-EA74-4E64-ABF4-B48F8543AE6F}")
            TLog.FriendlyCode = lReturnValue
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLog.Info = String.Format("lStartTime:{0}|lEndTime:{1}", lStartTime.ToString("HH:mm:ss.fff"), lDT.ToString("HH:mm:ss.fff"))
            TLogCollObs.Add(TLog)
            lReturnValue = -1

        Finally
            ' Runs on success and on failure alike, so a failed pass does not stop later polling.
            If Not Me.GetStockResultsProcess.IsEnabled Then
                GetStockResultsProcess.Start()
            End If
        End Try

        Return lReturnValue
    End Function

    ''' <summary>
    ''' Returns the service reply for one request uid. The default struct built here is replaced by
    ''' the reply when the call succeeds. If the call throws, the exception surfaces through Await
    ''' to BeginGetStockResults.
    ''' </summary>
    Private Async Function EIF00_GetStockResultByRequestUid_V0(pStockRequestUid As String) As Task(Of TEIFStockResultStruct)
        Dim lResult As New TEIFStockResultStruct
        lResult.TEIFStockIdentifierStructColl = New List(Of BTRF03ServiceSL.TYPES.TEIFStockIdentifierStruct)
        lResult.TGLBReturnStruct = New TGLBReturnStruct

        ' Task.Run keeps the blocking Thrift call off the calling thread, while the caller still
        ' awaits its completion.
        Await Task.Run(Sub()
                           Dim lTHttpClient As Thrift.Transport.THttpClient = Nothing
                           Dim lTProtocol As Thrift.Protocol.TProtocol = Nothing
                           Dim lClient As BTRF03ServiceSL.Client = Nothing

                           Try
                           ' Each call opens a new HTTP transport with binary protocol to
                           ' Thrift03HttpClientUri, so no connection is reused between requests.
                           lTHttpClient = New Thrift.Transport.THttpClient(New Uri(Thrift03HttpClientUri))
                           lTProtocol = New Thrift.Protocol.TBinaryProtocol(lTHttpClient)
                           lTHttpClient.Open()
                           lClient = New BTRF03ServiceSL.Client(lTProtocol)
                           ' Holding SyncObject serializes this service call with any other code
                           ' that locks the same object.
                           SyncLock SyncObject
                               ' The company uid from TRELCompa and the request uid are passed
                               ' together with a fixed True flag.
                               lResult = lClient.EIF00_GetStockResultByRequestUid_V0(TRELCompa.fldRELUid, pStockRequestUid, True)
                           End SyncLock
                           Finally
                           ' Each object is checked for Nothing before disposal, so a failure part
                           ' way through setup only disposes what was created: client first, then
                           ' transport, then protocol.
                           If lClient IsNot Nothing Then
                               lClient.Dispose()
                           End If
                           If lTHttpClient IsNot Nothing Then
                               lTHttpClient.Dispose()
                           End If
                           If lTProtocol IsNot Nothing Then
                               lTProtocol.Dispose()
                           End If
                           End Try
                       End Sub)
        ' Reached only after the worker task has finished, so lResult already holds the service
        ' reply.
        Return lResult

    End Function

#End Region

End Class
