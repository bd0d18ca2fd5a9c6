' Loads server data for the main screen and acts on it: the company record and its rights, child
' relations, brand lists from the backend and from two external catalog services, and company
' documents shown in the PDF viewer or saved to disk. It also adds a catalog part to the shopping
' cart. Most calls go through Thrift03Client and pass the company record TRELCompa's fldRELUid, so
' GetCompany has to have filled that record first. Every method returns a Short code: 0 for
' success, a server return code, or -1 or -100 for failure, and lPosition records how far it got.
' Results are stored in shared properties such as TRELDOCARCollObs, TBrandCollobs,
' TARTTransCollObsActiveYQService and TRELRelationInfoCollObs; the shopping-cart method loads the
' YQService brand list itself on first use. Option Compare Text makes = and <> on strings
' case-insensitive throughout.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows
Imports System.Windows.Input
Imports System.Xml.Serialization
Imports BriteVex.BASE
Imports BriteVex.ENUMS
Imports BriteVex.EXT
Imports BTRF03ServiceSL
Imports EvdeTec.ENUMS
Imports DaltaDex.ENUMS
Imports DaltaDex.EXT
Imports DaltaDex.INT
Imports DaltaDex.YQService
Imports LyZIP_COMPRESSION
Imports Newtonsoft.Json
Imports Telerik.Windows.Zip
Imports LyPayments.ServiceReference1
Imports EvraRio.TYPES
Imports LyTRF_TOOLS
Imports Telerik.Windows.Collections.Generic
Imports System.Reflection
Imports System.Windows.Threading
Imports Telerik.Windows.Controls.Pdf
Imports DaltaDex.ENUMS.TConfiguratorEnum
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.GridView
Imports Telerik.Windows.Documents.Fixed.Model.Fonts
Imports EvraRio.BASE
Imports NorvaTo.BASE
Imports EvraRio
Imports LyTRF_COMMANDS
Imports LyTRF_COMMANDS.Interfaces
Imports LyTRF_WMSOut
Imports NorvaTo.JSON
Imports Telerik.Windows.Documents.Fixed.Model.Editing.Tables
Imports LyPRP_TOOLS
Imports LyTRF_COMMANDS.Commands
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.Windows.Resources
Imports Telerik.Windows.Controls.Input
Imports TRF03_PriceComputerWrap
Imports EvraRio.JSON
Imports Telerik.Windows.Controls.FixedDocumentViewers
Imports DaltaDex.AgentService
Imports LyZIP_COMPRESSION.UNZIP
Imports Telerik.Windows.Documents.Primitives
Imports Telerik.Windows.Documents.Spreadsheet.Model
Imports Telerik.Windows.Documents.Spreadsheet.PropertySystem


Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Bussiness CollObs"

    ''' <summary>
    ''' Add article to shopping cart based on yqservice
    ''' </summary>
    Public Function AddYQServiceDetailToShoppingCart(pTRow As TRowType) As Short
        ' lPosition records the last step reached so a logged failure can be placed, and
        ' lFriendlyCode starts at 0, the success value each method here returns when nothing
        ' fails.
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short

        Try
            lPosition = "1.0"
            Dim lTShoppingCartItemCollObs As New TShoppingCartItemCollObsType
            Dim lObservableCollection As New ObservableCollection(Of String)

            ' The active YQService brand list is loaded on first use. Its return code is kept only
            ' when no brand matches below; if the list is still Nothing afterwards, the query on
            ' the next line throws and the method ends in the catch with -1.
            If TARTTransCollObsActiveYQService Is Nothing Then
                lFriendlyCode = GetYQServiceBrandsAndModels()
            End If

            ' Matches the selected vehicle's brand against the brand codes without regard to case.
            ' SingleOrDefault throws when two entries share a code, which also ends in the catch.
            ' With no match, nothing else runs and the method returns the code from the lazy load,
            ' usually 0, with no status message.
            Dim lTARTTrans = TARTTransCollObsActiveYQService.SingleOrDefault(Function(t) t.Code.ToUpper = TRowFindVehicle.Brand.ToUpper)

            If lTARTTrans IsNot Nothing Then
                ' Removes every character that is not an ASCII letter or digit, after trimming and
                ' upper-casing; for example, OEM ' 71-736.215 x' becomes '71736215X'.
                Dim articleCode As String = Regex.Replace(pTRow.OEM.Trim.ToUpper, "[^a-zA-Z0-9]", "")

                ' FI codes are left-padded with zeros to 13 characters, and when the code ends in
                ' a letter its third character is swapped for K. Example: '71736215X' pads to
                ' '000071736215X' and becomes '00K071736215X'; '77362151' becomes '0000077362151'
                ' and stays so. Codes already longer than 13 are not shortened.
                If lTARTTrans.ShortCode.ToUpper = "FI" Then
                    articleCode = articleCode.PadLeft(13, "0"c)
                    If Not IsNumeric(articleCode.Last) Then
                        articleCode = articleCode.Remove(2, 1).Insert(2, "K")
                    End If
                ElseIf lTARTTrans.ShortCode.ToUpper = "ME" Then
                    ' ME codes that start with a digit get an A prefix, so '123456' becomes
                    ' 'A123456'. An OEM with no letters or digits leaves an empty code, and
                    ' Chars(0) then throws and ends in the catch as -1.
                    If IsNumeric(articleCode.Chars(0)) Then
                        articleCode = articleCode.Insert(0, "A")
                    End If
                ElseIf lTARTTrans.ShortCode.ToUpper = "IV" Then
                    ' IV codes lose all their leading zeros, not just one, so '00504' becomes
                    ' '504'.
                    If articleCode.StartsWith("0") Then
                        articleCode = articleCode.TrimStart("0"c)
                    End If
                End If

                ' The lookup name joins the brand's ShortCode as stored with the normalised code,
                ' for example 'FI-0000077362151'.
                Dim lArticleName As String = $"{lTARTTrans.ShortCode}-{articleCode}"
                lObservableCollection.Add(lArticleName)

                ' The same lTShoppingCartItemCollObs passed to pricing is then handed to
                ' AddToShoppingCart. The active cart's IsRenleTorOrder flag is passed through to
                ' pricing.
                lFriendlyCode = CalculatePriceForArticleNameCollObs(lObservableCollection, False, TShoppingCartActive.IsRenleTorOrder, lTShoppingCartItemCollObs)

                If lFriendlyCode = 0 Then
                    ' A nonzero code from adding goes back to the caller without any status
                    ' message; only a pricing failure shows the error message below.
                    lFriendlyCode = AddToShoppingCart(lTShoppingCartItemCollObs)

                    If lFriendlyCode = 0 Then
                        lPosition = "1.10"
                        UpdateStatusBarMessage(My.Resources.Succesfully_added_article_to_b, TStatusBarMessageTypeEnum.Info)
                    End If
                Else
                    UpdateStatusBarMessage(My.Resources.Something_went_wrong_trying_to2, TStatusBarMessageTypeEnum.Errorr)
                End If
            End If
        Catch ex As Exception
            ' Each catch in this file records a TLog entry with the method name, the position
            ' reached, the code at that moment and a fixed GUID for this catch site. It adds the
            ' entry to TLogCollObs, and the method then returns -1.
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{3ABC45B8-2041-4A70-86ED-5D44207A5CFE}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        End Try

        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Gets all the documents for company 
    ''' </summary>
    Public Function GetRelDocarCollObs() As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short

        Try
            lPosition = "1.0"

            ' The shared list is emptied before the request, so after any failure it stays empty
            ' rather than holding documents from an earlier period.
            TRELDOCARCollObs.Clear()

            Dim lTRELDOCARExt As TRELDOCARExt
            Dim lTRELDOCARCollStruct As New TRELDOCARCollStruct
            lTRELDOCARCollStruct.TRELDOCARStructColl = New List(Of TRELDOCARStruct)
            lTRELDOCARCollStruct.TGLBReturn = New TGLBReturnStruct

            If lFriendlyCode = 0 Then
                lPosition = "2.0"
                ' The first argument joins the company's fldRELUid with OverruleHidePrices as 0 or
                ' 1, so a True flag adds '|1' after the uid. The filter period's start and end
                ' dates are sent as OLE Automation doubles.
                lTRELDOCARCollStruct = Thrift03Client.GetDocsByPointerAndPeriod(TRELCompa.fldRELUid & "|" & Convert.ToInt32(OverruleHidePrices), "RELCOMPA", "CompaId", TRELCompa.fldId, DocumentFilterSelectedStartDate.ToOADate, DocumentFilterSelectedEndDate.ToOADate)
                lFriendlyCode = lTRELDOCARCollStruct.TGLBReturn.ReturnCode
                If lFriendlyCode = 0 Then
                    lPosition = "2.1"
                    For Each lTRELDOCARStruct In lTRELDOCARCollStruct.TRELDOCARStructColl
                        ' Entries that carry their own nonzero return code are skipped without
                        ' logging, and the overall code stays 0.
                        If lTRELDOCARStruct.TGLBReturn.ReturnCode = 0 Then
                            lPosition = "2.2"
                            lTRELDOCARExt = New TRELDOCARExt
                            lTRELDOCARExt.FillType(lTRELDOCARStruct)

                            TRELDOCARCollObs.Add(lTRELDOCARExt)
                            lPosition = "2.3"
                        End If
                    Next

                    If lFriendlyCode = 0 Then
                        lPosition = "2.4"
                        ' The first document becomes the current TRELDOCAR. With no documents, the
                        ' previous TRELDOCAR stays as it was.
                        If TRELDOCARCollObs IsNot Nothing AndAlso TRELDOCARCollObs.Count > 0 Then
                            lPosition = "2.5"
                            TRELDOCAR = TRELDOCARCollObs(0)
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{15DD7607-8688-4AE9-A736-CAD6C083D456}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        End Try

        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Gets the content of a company document and shows it in the viewer
    ''' </summary>
    Public Function GetRelDocarDocument(ByRef pTRELDOCAR As EXT.TRELDOCARExt) As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short

        Try
            lPosition = "1.0"

            ' This placeholder is replaced by the service result whenever a fetch happens.
            ' pTRELDOCAR is passed ByRef, but only its Document property is written.
            Dim lTRELDOCARStructExt As New TRELDOCARStructExt
            lTRELDOCARStructExt.TRELDOCARStruct = New TRELDOCARStruct()
            lTRELDOCARStructExt.TRELDOCARStruct.TGLBReturn = New TGLBReturnStruct()

            If lFriendlyCode = 0 Then
                lPosition = "2.0"

                ' The content is fetched only when the item does not hold it yet and is stored on
                ' the item, so a later visit or save reuses it without fetching again.
                If pTRELDOCAR.Document Is Nothing Then
                    ' The request key has the same uid|0-or-1 form as the document list request.
                    ' If the result carries no bytes, Document stays Nothing and the MemoryStream
                    ' constructor below throws, ending in the catch with -1.
                    lTRELDOCARStructExt = Thrift03Client.GetDocumentByDocGUID(TRELCompa.fldRELUid & "|" & Convert.ToInt32(OverruleHidePrices), pTRELDOCAR.fldDocGUID)
                    pTRELDOCAR.Document = lTRELDOCARStructExt.Document
                End If

                lPosition = "2.1"

                Dim lMemoryStream As Stream = New MemoryStream(pTRELDOCAR.Document)
                ' The viewer reads its own stream of the bytes; this one is handed to CustomCommands and is not disposed here.
                WINMain.pdfViewer.DocumentSource = New Telerik.Windows.Documents.Fixed.PdfDocumentSource(New MemoryStream(pTRELDOCAR.Document))
                ' Commands is replaced on every call with a new CustomCommands bound to the viewer
                ' and this stream.
                Commands = New DaltaDex.Commands.CustomCommands(WINMain.pdfViewer, lMemoryStream)

                lPosition = "2.2"
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{07B238EA-B29D-4ED1-8B36-8BAE0EF8D5D7}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        End Try

        Return lFriendlyCode
    End Function

    Public Function SaveTRELDOCAR(ByRef pTRELDOCAR As EXT.TRELDOCARExt) As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short
        ' Declared outside Try so the Finally block can dispose the dialog on every path.
        Dim saveFile As System.Windows.Forms.SaveFileDialog = Nothing

        Try

            lPosition = "1.0"
            saveFile = New System.Windows.Forms.SaveFileDialog

            ' The filter text is a description and a pattern joined by a bar, so only .pdf files
            ' are listed. RestoreDirectory puts the process's current directory back after the
            ' dialog closes.
            saveFile.Filter = "Pdf files|*.pdf"
            saveFile.RestoreDirectory = True

            ' Cancelling the dialog returns 0 without contacting the server.
            If saveFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                lPosition = "1.1"

                ' Uses the same cache on the item as GetRelDocarDocument. Content already fetched
                ' for viewing is written directly, and content fetched here stays on the item for
                ' later viewing.
                If pTRELDOCAR.Document Is Nothing Then
                    lPosition = "1.2"

                    Dim lTRELDOCARStructExt As New TRELDOCARStructExt
                    lTRELDOCARStructExt.TRELDOCARStruct = New TRELDOCARStruct()
                    lTRELDOCARStructExt.TRELDOCARStruct.TGLBReturn = New TGLBReturnStruct()

                    lTRELDOCARStructExt = Thrift03Client.GetDocumentByDocGUID(TRELCompa.fldRELUid & "|" & Convert.ToInt32(OverruleHidePrices), pTRELDOCAR.fldDocGUID)
                    pTRELDOCAR.Document = lTRELDOCARStructExt.Document

                    lPosition = "1.3"
                End If

                ' When the service returns no bytes, nothing is written and the method still
                ' returns 0.
                If pTRELDOCAR.Document IsNot Nothing Then
                    lPosition = "1.4"

                    ' WriteAllBytes creates the chosen file or overwrites it if it already exists.
                    System.IO.File.WriteAllBytes(saveFile.FileName, pTRELDOCAR.Document)

                    lPosition = "1.5"
                End If

            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{309DA76E-BA64-4BF3-AC9A-0AB9C4011097}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        Finally

            If saveFile IsNot Nothing Then
                saveFile.Dispose()
                saveFile = Nothing
            End If
        End Try

        Return lFriendlyCode

    End Function


    Public Function GetAllBrands() As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short
        Dim lException As Exception = Nothing

        Try
            lPosition = "1.0"

            ' Cursor changes and collection adds go through Dispatcher.Invoke. This lets the
            ' method run on a worker thread while the WPF objects are touched only on the
            ' dispatcher's thread.
            Dispatcher.Invoke(Sub() Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait)

            UpdateStatusBarMessage(My.Resources.Loading_brands, TStatusBarMessageTypeEnum.Info)

            If lFriendlyCode = 0 Then
                lPosition = "2.0"

                ' The company's fldRELUid is passed for both parameters.
                Dim lTARTTRANSStructColl As TARTTRANSStructColl = Thrift03Client.GetWiuseBrandCollByRELPointer(TRELCompa.fldRELUid, TRELCompa.fldRELUid)
                lFriendlyCode = lTARTTRANSStructColl.TGLBReturn.ReturnCode

                If lFriendlyCode = 0 Then
                    lPosition = "2.1"

                    ' A new collection replaces the old one before filling, so readers see only
                    ' this call's brands. A failure before this point leaves the old collection in
                    ' place.
                    TBrandCollobs = New TARTTransCollobsExt

                    For Each lTARTTRANSStruct In lTARTTRANSStructColl.TARTTRANSStructColl_
                        lPosition = "2.2"
                        Dim lTARTTransExt As New TARTTransExt
                        lTARTTransExt.FillTypeThrift(lTARTTRANSStruct)
                        ' Each add is its own synchronous Invoke, so the calling thread waits for
                        ' the UI thread once per brand.
                        Dispatcher.Invoke(Sub() TBrandCollobs.Add(lTARTTransExt))
                    Next

                    lPosition = "2.3"
                    UpdateStatusBarMessage(My.Resources.Ready, TStatusBarMessageTypeEnum.Info)
                End If
            End If


        Catch ex As Exception
            ' The exception is kept rather than logged here, so the Finally block logs both
            ' exceptions and nonzero server codes in one place.
            lException = ex
            lFriendlyCode = -1
        Finally
            Dispatcher.Invoke(Sub() Mouse.OverrideCursor = Nothing)

            ' Logs any nonzero code above -100. A -1 from an exception is logged with the
            ' exception, and a server code such as 5 is logged with Exception left Nothing. Codes
            ' of -100 or less are not logged. The cursor is reset before this, whatever happened.
            If lFriendlyCode > -100 AndAlso lFriendlyCode <> 0 Then
                TLog = New TLogType
                TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
                TLog.ClassName = Me.GetType().FullName
                TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
                TLog.Exception = lException
                TLog.UniqueLocation = New Guid("{4F21018C-2481-4DBB-B4A4-33C23CF95E69}")
                TLog.FriendlyCode = lFriendlyCode
                TLog.Message = "Exception occurred"
                TLog.Position = lPosition

                TLogCollObs.Add(TLog)
            End If
        End Try

        Return lFriendlyCode
    End Function

    Public Function GetInformexBrandsAndModels() As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short
        Dim lRequest As String
        Dim lHttpWebRequest As HttpWebRequest
        Dim lResponseStream As Stream
        Dim lResponse As WebResponse
        Dim lStreamReader As StreamReader
        Dim lJson As String
        Dim lTInformexJsonResponseType As TInformexJsonResponseType = Nothing

        Try
            lPosition = "1.0"

            ' Unlike GetAllBrands, this sets the cursor directly, so the method expects to be
            ' called on the UI thread.
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait

            ' Replaced at the start, so any failure leaves an empty brand collection.
            TInformexBrandCollObs = New TInformexBrandCollObsType

            ' The request address is built from ApiKeyInformex and InformexLanguage. The call
            ' below is synchronous and blocks until the whole JSON body has been read.
            lRequest = $"https://api-prod.cardna.be/parts-v1/{ApiKeyInformex}/list/mmt/{InformexLanguage}"

            If lFriendlyCode = 0 Then
                lPosition = "2.0"

                ' GetResponse throws WebException for connection failures and error HTTP statuses.
                ' Those go to the first catch, which shows a status message and returns -1 without
                ' a log entry.
                lHttpWebRequest = DirectCast(WebRequest.Create(lRequest), HttpWebRequest)
                lResponse = lHttpWebRequest.GetResponse()
                lPosition = "2.1"
                lResponseStream = lResponse.GetResponseStream()
                lStreamReader = New StreamReader(lResponseStream)
                lJson = lStreamReader.ReadToEnd()

                lTInformexJsonResponseType = JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(lJson)

                ' Only the first status entry is checked. String.Equals compares ordinally and
                ' case-sensitively regardless of Option Compare Text. Any other name sets -100 and
                ' skips the remaining steps.
                If lTInformexJsonResponseType.Header.Status(0).Code.Name.Equals("OK") Then
                    lPosition = "2.2"
                Else

                    UpdateStatusBarMessage(My.Resources.Something_went_wrong_retrievin, TStatusBarMessageTypeEnum.Errorr)
                    lFriendlyCode = -100

                End If
            End If

            If lFriendlyCode = 0 Then
                lPosition = "3.0"

                ' Loads the brands enabled for this company under type INFORMEX into
                ' TARTTransCollObsActiveInformex, which the filter below reads.
                Dim lTARTTRANSStructColl = Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "INFORMEX")
                lFriendlyCode = lTARTTRANSStructColl.TGLBReturn.ReturnCode
                If lFriendlyCode = 0 Then
                    lPosition = "3.1"

                    TARTTransCollObsActiveInformex = New TARTTRANSCollObsType
                    TARTTransCollObsActiveInformex.FillType(lTARTTRANSStructColl)
                End If
            End If

            If lFriendlyCode = 0 Then
                lPosition = "4.0"
                For Each lInformexBrand In lTInformexJsonResponseType.Body.Manufacturers
                    ' Keeps only manufacturers whose code is in the enabled list, compared
                    ' case-insensitively because of Option Compare Text, in the JSON's order.
                    ' Example: JSON codes A, B and C with B and C enabled gives B, C.
                    If TARTTransCollObsActiveInformex.Any(Function(t) t.Code = lInformexBrand.Code) Then
                        lPosition = "4.1"
                        TInformexBrandCollObs.Add(lInformexBrand)
                        lPosition = "4.2"
                    End If
                Next
            End If

        Catch ex1 As WebException
            UpdateStatusBarMessage(My.Resources.Search_platform_is_currently_u, TStatusBarMessageTypeEnum.Errorr, 5)

            lFriendlyCode = -1
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{41354CD5-C48D-49BB-BBF4-E0033D749234}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try

        Return lFriendlyCode
    End Function
    Public Function GetYQServiceBrandsAndModels() As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short
        Dim lTARTTRANSStructColl As TARTTRANSStructColl
        Dim lQueryDataLogin As QueryDataLogin = Nothing
        Dim lQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim lQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim lServiceWsClient As ServiceWsClient = Nothing
        Dim lString As String = String.Empty
        Dim lMd5 As MD5 = Nothing
        Dim lGetBytes As Byte()
        Dim lStringHash As String = String.Empty
        Dim lTResponseType As YQService.TResponseType = Nothing
        Dim lXmlSerializer As XmlSerializer = Nothing

        Try
            Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait

            lPosition = "1.0"

            lMd5 = MD5.Create
            lServiceWsClient = New ServiceWsClient

            If lFriendlyCode = 0 Then
                lPosition = "2.0"
                ' The request is signed with the MD5 of this command string followed by
                ' YQServiceSecretKey, taken over the UTF-8 bytes.
                lString = $"ListCatalogs:Locale={YQServiceLanguage}|ssd="
                lGetBytes = lMd5.ComputeHash(Encoding.UTF8.GetBytes(lString & YQServiceSecretKey))
                ' BitConverter writes uppercase hex with dashes between bytes, for example
                ' '9E-10-7D', and removing the dashes gives '9E107D'. The command string, login
                ' and this signature form the request body.
                lStringHash = BitConverter.ToString(lGetBytes).Replace("-", "")
                lQueryDataLoginBody = New QueryDataLoginBody(lString, YQServiceLogin, lStringHash)
                lQueryDataLogin = New QueryDataLogin(lQueryDataLoginBody)
                lPosition = "2.1"

                lQueryDataLoginResponse = lServiceWsClient.QueryDataLogin(lQueryDataLogin)
                lPosition = "2.2"

                lXmlSerializer = New XmlSerializer(GetType(YQService.TResponseType))
                ' The response body is XML. A body that does not match TResponseType makes
                ' Deserialize throw, so the catch returns -1 and the brand list in step 3 is not
                ' reloaded.
                lTResponseType = DirectCast(lXmlSerializer.Deserialize(New StringReader(lQueryDataLoginResponse.Body.[return])), YQService.TResponseType)
            End If

            If lFriendlyCode = 0 Then
                lPosition = "3.0"
                lTARTTRANSStructColl = Thrift03Client.GetARTTransCollByType(TRELCompa.fldRELUid, "YQSERVICE")
                lFriendlyCode = lTARTTRANSStructColl.TGLBReturn.ReturnCode
                If lFriendlyCode = 0 Then
                    lPosition = "3.1"

                    ' AddYQServiceDetailToShoppingCart matches the vehicle brand against this
                    ' list. It is replaced only when the backend returns 0.
                    TARTTransCollObsActiveYQService = New TARTTRANSCollObsType
                    TARTTransCollObsActiveYQService.FillType(lTARTTRANSStructColl)

                End If


            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{41354CD5-C48D-49BB-BBF4-E0033D749234}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try

        Return lFriendlyCode

    End Function

    Public Function GetCompany() As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short
        Dim lTRELCOMPAStruct As TRELCOMPAStruct
        Dim lIpAddress As String = String.Empty

        Try
            lPosition = "1.0"

            ' TRELCompa is replaced with an empty record before the request, so after a failed
            ' call other methods see an empty company rather than the previous one.
            TRELCompa = New EXT.TRELCompaExt
            lPosition = "1.1"

            ' RelUid is passed for both parameters. Other methods here read TRELCompa.fldRELUid
            ' and fldId, so they rely on this call having filled the record.
            lTRELCOMPAStruct = Thrift03Client.GetRELCompaByRelUid(RelUid, RelUid)
            lFriendlyCode = lTRELCOMPAStruct.TGLBReturn.ReturnCode

            If lFriendlyCode = 0 Then
                lPosition = "1.2"
                TRELCompa.FillTypeThrift(lTRELCOMPAStruct)
                lPosition = "1.3"

            End If
        Catch exTTransportException As Thrift.Transport.TTransportException
            ' Connection failures and 502 or 503 responses are recognised by case-sensitive text
            ' in the message; they show a message box and close the application. A message
            ' containing 'forbidden' does the same with a different text. Transport exceptions are
            ' not logged.
            If exTTransportException.Message.Contains("Couldn't connect to server") OrElse exTTransportException.Message.Contains("502") OrElse exTTransportException.Message.Contains("503") Then
                MessageBox.Show(My.Resources.The_server_is_currently_under_)
                CloseApplication()
            End If
            If exTTransportException.Message.Contains("forbidden") Then
                MessageBox.Show(My.Resources.Outgoing_communication_is_bloc)
                CloseApplication()
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{A22B4F45-EFA3-49BD-AE69-7F09F16EF965}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        End Try

        Return lFriendlyCode
    End Function

    Public Function GetChildrenByRelPointer() As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short
        Dim lTRELRelationInfoStructColl As TRELRelationInfoStructColl
        Dim lTRELRelationInfoType As TRELRelationInfoType = Nothing

        Try
            lPosition = "1.0"

            lTRELRelationInfoStructColl = New TRELRelationInfoStructColl
            lTRELRelationInfoStructColl.TGLBReturn = New TGLBReturnStruct

            lPosition = "1.1"

            ' Fetches the relations linked to the company row, identified by table RELCOMPA, key
            ' CompaId and the company's fldId.
            lTRELRelationInfoStructColl = Thrift03Client.GetChildrenByRelPointer(TRELCompa.fldRELUid, "RELCOMPA", "CompaId", TRELCompa.fldId)
            lFriendlyCode = lTRELRelationInfoStructColl.TGLBReturn.ReturnCode
            If lFriendlyCode = 0 Then

                lPosition = "1.2"
                For i = 0 To lTRELRelationInfoStructColl.TRELRelationInfoStructColl_.Count - 1
                    lPosition = "1.3"
                    ' Each struct is copied field by field. ExternalEclic goes into
                    ' ExtraProperty1, Status is cast to TBASSeachStatusEnum, and RelationObject is
                    ' left Nothing.
                    lTRELRelationInfoType = New TRELRelationInfoType


                    lTRELRelationInfoType.AddressLine1 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).AddressLine1
                    lTRELRelationInfoType.AddressLine2 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).AddressLine2
                    lTRELRelationInfoType.AddressLine3 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).AddressLine3
                    lTRELRelationInfoType.CityName = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).CityName
                    lTRELRelationInfoType.Comment = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).Comment
                    lTRELRelationInfoType.CountryIsoCd = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).CountryIsoCd
                    lTRELRelationInfoType.CountryName = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).CountryName
                    lTRELRelationInfoType.Description = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).Description
                    lTRELRelationInfoType.ExtraProperty1 = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).ExternalEclic
                    lTRELRelationInfoType.Id = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).Id
                    lTRELRelationInfoType.Name = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).Name
                    lTRELRelationInfoType.PointerCd = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).PointerCd
                    lTRELRelationInfoType.PointerId = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).PointerId
                    lTRELRelationInfoType.PointerTableCd = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).PointerTableCd
                    lTRELRelationInfoType.PostalCode = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).PostalCode
                    lTRELRelationInfoType.PostBox = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).PostBox
                    lTRELRelationInfoType.RelationObject = Nothing
                    lTRELRelationInfoType.State = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).State
                    lTRELRelationInfoType.Status = CType(lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).Status, TBASSeachStatusEnum)
                    lTRELRelationInfoType.VatCode = lTRELRelationInfoStructColl.TRELRelationInfoStructColl_(i).VatCode


                    lPosition = "1.4"
                    ' Items are appended to whatever TRELRelationInfoCollObs already holds;
                    ' nothing in this method clears it first.
                    TRELRelationInfoCollObs.Add(lTRELRelationInfoType)
                    lPosition = "1.5"
                Next
                lPosition = "1.6"
                ' The property is then pointed at a new collection sorted by Name. OrderBy is
                ' stable, so equal names keep their arrival order. Anything still holding the old
                ' instance keeps the unsorted list.
                TRELRelationInfoCollObs = New TRELRelationInfoCollObsType(TRELRelationInfoCollObs.OrderBy(Function(lItem) lItem.Name))
                lPosition = "1.7"
            End If


        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{8F1CF013-C0EB-430B-92CA-78997BF6ACFC}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        End Try

        Return lFriendlyCode
    End Function


    Public Function GetRights() As Short
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short

        Try
            lPosition = "1.0"

            ' The four flags are cleared first so that a failed call or a short list leaves them
            ' off. CanDownloadPricelists is not cleared, so it keeps its earlier value when fewer
            ' than five entries come back.
            CanOrder = False
            IsEnabledInformex = False
            IsWACSCompany = False
            IsRenleTorCompany = False

            ' No return code comes with this list, so the method returns 0 unless an exception
            ' occurs. A Nothing list makes Count throw, which returns -1.
            Dim lWiuseRights As List(Of Int16) = Thrift03Client.REL00_GetWiuseRightsByRELUID_V0(TRELCompa.fldRELUid, TRELCompa.fldRELUid)

            ' Rights are positional: 0 CanOrder, 1 IsEnabledInformex, 2 IsWACSCompany, 3
            ' IsRenleTorCompany, 4 CanDownloadPricelists. Example: {1, 0, 1} enables ordering
            ' and WACS only.
            If lWiuseRights.Count >= 1 Then
                ' Any nonzero value enables a right, not only 1.
                CanOrder = lWiuseRights(0) <> 0
            End If

            If lWiuseRights.Count >= 2 Then
                IsEnabledInformex = lWiuseRights(1) <> 0
            End If

            If lWiuseRights.Count >= 3 Then
                IsWACSCompany = lWiuseRights(2) <> 0
            End If

            If lWiuseRights.Count >= 4 Then
                IsRenleTorCompany = lWiuseRights(3) <> 0
            End If

            If lWiuseRights.Count >= 5 Then
                CanDownloadPricelists = lWiuseRights(4) <> 0
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{937B38AA-0501-4D98-A424-9DD9EAC5EA9B}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition

            TLogCollObs.Add(TLog)

            lFriendlyCode = -1
        End Try

        Return lFriendlyCode

    End Function


#End Region

End Class
