' Builds shopping-cart items from a supplier parts session and queues supplier stock requests.
' AddTShoppingCartItemCollObsFromInformex reads the session result as JSON and maps each part code
' to a "ShortCode-article" name using the active translation entry. It then prices those names and
' adds them to the shopping cart. BeginRequestSupplierStock drains
' RequestSupplierStockArticleCollObs in batches of 25, running each request on a worker thread
' through EIF00_RequestStockByArticleName_V0, and records accepted requests in
' ActiveStockRequestDict. Both methods log failures to TLogCollObs with their last reached
' lPosition.
Option Compare Text
Option Strict On
Option Explicit On

Imports DaltaDex.ENUMS
Imports System.Collections.ObjectModel
Imports System.Windows.Threading
Imports LyBAS01W
Imports System.Management
Imports Telerik.Windows.Data
Imports System.Text.RegularExpressions
Imports Microsoft.Web.WebView2.Wpf
Imports Microsoft.Web.WebView2.Core
Imports Telerik.Windows.Controls.GridView
Imports System.ServiceModel.Security.Tokens

Partial Class PBLMainExt
    Inherits PBLMainBase

    Private Function AddTShoppingCartItemCollObsFromInformex() As Short
        Const cSubName As String = "AddTShoppingCartItemCollObsFromInformex()"
        Dim lPosition As String = "?.?"

        Dim lTARTTRANSStructColl As New TARTTRANSStructColl
        Dim lTARTTRANSType As TARTTRANSType

        Dim lUri As String
        Dim lRequest As System.Net.WebRequest
        Dim lResponse As System.Net.WebResponse
        Dim lStream As System.IO.Stream
        Dim lReader As System.IO.StreamReader
        Dim lJsonResponseString As String

        Dim lTInformexJsonResponseType As TInformexJsonResponseType

        Dim lS As String = String.Empty
        Dim lArt As String = String.Empty
        Dim lPreseldArticle As TInformexArticleType

        Dim lTShoppingCartItemCollObs As TShoppingCartItemCollObsType

        Try
            lPosition = "1.0"

            Dim lArticleCollObs As New ObservableCollection(Of String)

            lTShoppingCartItemCollObs = New TShoppingCartItemCollObsType

            ' The request address combines the API key, the current session id and the UI
            ' language, so both Informex fields must be set before this runs.
            lUri = String.Format("https://api-prod.cardna.be/parts-v1/{0}/session/{1}/result/references/{2}", ApiKeyInformex, SessionIdInformex, UsedLanguage)

            lPosition = "1.1"
            ' A synchronous GET whose whole body is read into one string before JSON
            ' deserialization.
            lRequest = System.Net.WebRequest.Create(lUri)
            lPosition = "1.2"
            lResponse = lRequest.GetResponse()
            lStream = lResponse.GetResponseStream()
            lReader = New System.IO.StreamReader(lStream)
            lJsonResponseString = lReader.ReadToEnd()

            lTInformexJsonResponseType = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TInformexJsonResponseType)(lJsonResponseString)

            lPosition = "1.3"
            ' Treated as a failure if there is no status entry at all, or if the body is missing
            ' for any status other than an empty selection. In that case the user sees an error
            ' and is returned to search mode.
            If lTInformexJsonResponseType.Header.Status.Length = 0 OrElse (IsNothing(lTInformexJsonResponseType.Body) AndAlso lTInformexJsonResponseType.Header.Status(0).Code.Name <> "PARTS_SELECTION_EMPTY") Then
                UpdateStatusBarMessage(My.Resources.Resources.Something_went_wrong_trying_to1, TStatusBarMessageTypeEnum.Errorr, 0)
                OpenModus(TContentModusEnum.Search)
                Exit Function
            End If

            ' When the translation collection has not been loaded yet, it is filled first, and
            ' that call's code becomes the provisional result.
            If TARTTransCollObsActiveInformex Is Nothing Then

                AddTShoppingCartItemCollObsFromInformex = GetInformexBrandsAndModels()

            End If

            If lTInformexJsonResponseType.Header.Status(0).Code.Name.Equals("OK") Then

                lPosition = "1.4"

                ' Picks the single translation entry whose ShortCode matches the absolute header
                ' total, with 104 used when the header or total is absent. SingleOrDefault throws
                ' if more than one entry matches, which lands in the Catch.
                lTARTTRANSType = TARTTransCollObsActiveInformex.SingleOrDefault(Function(x) x.ShortCode.Equals(CStr(Math.Abs(If(lTInformexJsonResponseType?.Header?.Boiled_Total, 104)))))

                If lTARTTRANSType IsNot Nothing Then

                    lPosition = "1.5"

                    For Each lPreseldArticle In lTInformexJsonResponseType.Body.Parts

                        lArt = lPreseldArticle.ArticleCode

                        ' Normalizes the article code per short code. FI example: "12-34.5A"
                        ' becomes "12345A", padded to "000000012345A", and since it ends in a
                        ' letter the third character is replaced, giving "00K000012345A". ME
                        ' example: "123" becomes "A123". IV example: "00123" becomes "123".
                        Select Case lTARTTRANSType.ShortCode.ToUpper
                            Case "FI"

                                lArt = Regex.Replace(lArt.Trim, "[^a-zA-Z0-9]", "").ToUpper.PadLeft(13, "0"c)

                                If Not IsNumeric(lArt.Last) Then
                                    lArt = lArt.Remove(2, 1).Insert(2, "K")
                                End If
                            Case "ME"
                                If IsNumeric(lArt(0)) Then lArt = lArt.Insert(0, "A")

                            Case "IV"
                                If lArt.StartsWith("0") Then
                                    lArt = lArt.TrimStart({"0"c})
                                End If
                        End Select

                        ' Each name is the short code, a dash and the article, e.g. "ME-A123".
                        lS = String.Format("{0}-{1}", lTARTTRANSType.ShortCode, lArt)
                        lArticleCollObs.Add(lS)

                    Next


                    ' Fills lTShoppingCartItemCollObs with priced items. The cart is only updated
                    ' when pricing returns 0, and search mode is reopened in either case.
                    AddTShoppingCartItemCollObsFromInformex = CalculatePriceForArticleNameCollObs(lArticleCollObs, False, TShoppingCartActive.IsRenleTorOrder, lTShoppingCartItemCollObs)

                    If AddTShoppingCartItemCollObsFromInformex = 0 Then
                        AddTShoppingCartItemCollObsFromInformex = AddToShoppingCart(lTShoppingCartItemCollObs)
                    End If

                    OpenModus(TContentModusEnum.Search)

                Else

                    lPosition = "2.1"
                    ' No translation entry matched, so the message names the manufacturer and
                    ' model from the body.
                    StatusBarMessage = My.Resources.Resources.Insufficient_information_found0 & lTInformexJsonResponseType.Body.ManufacturerLabel & " " & lTInformexJsonResponseType.Body.ModelLabel & My.Resources.Resources._Please_contact_supplier1
                End If

            ElseIf lTInformexJsonResponseType.Header.Status(0).Code.Name.Equals("PARTS_SELECTION_EMPTY") Then

                lPosition = "3.1"

                StatusBarMessage = CStr(0) & My.Resources.Resources._articles_added

            Else

                lPosition = "4.1"
                StatusBarMessage = My.Resources.Resources.Articles_can_not_be_delivered

            End If


        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{DC9B3826-06F4-45C5-B265-F88EAF458CB0}")
            ' Logs whatever result code was set before the exception, then the function returns
            ' -1.
            TLog.FriendlyCode = AddTShoppingCartItemCollObsFromInformex
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)

            AddTShoppingCartItemCollObsFromInformex = -1

        End Try

    End Function

    Private Async Function BeginRequestSupplierStock() As Task(Of Short)
        Const cSubName As String = "BeginRequestSupplierStock"
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Short

        Dim lDoContinue As Boolean

        Dim lShCartItemArticleCollObs As ObservableCollection(Of String) = Nothing

        Try

            lPosition = "1.0"

            lPosition = "1.1"

            lPosition = "1.2"
            lDoContinue = True

            ' The loop always sends the first 25 queued articles. Codes 0 and -200 remove that
            ' batch from the queue, -100 stops with the remainder still queued, and any other code
            ' leaves the batch queued so the next pass sends the same articles again.
            While lDoContinue

                lPosition = "2.0"
                ' Copying the batch into its own collection lets the loop remove those items from
                ' the source queue without changing what is being enumerated.
                lShCartItemArticleCollObs = New ObservableCollection(Of String)(RequestSupplierStockArticleCollObs.Take(25))

                If lShCartItemArticleCollObs.Count > 0 Then

                    Dim lTGLBReturnStruct As TGLBReturnStruct = New TGLBReturnStruct
                    lTGLBReturnStruct = Await EIF00_RequestStockByArticleName_V0(lShCartItemArticleCollObs)

                    Select Case lTGLBReturnStruct.ReturnCode
                        Case -200

                            For Each lArticle In lShCartItemArticleCollObs
                                RequestSupplierStockArticleCollObs.Remove(lArticle)
                            Next

                        Case -100

                            lDoContinue = False

                        Case 0

                            Dim lGuid As Guid

                            ' On success the message holds the request Guid. Guid.Parse throws on
                            ' malformed text, and Dictionary.Add throws on a duplicate key, and
                            ' either case ends in the Catch.
                            lGuid = Guid.Parse(lTGLBReturnStruct.Message)
                            ActiveStockRequestDict.Add(lGuid.ToString, Now)

                            For Each lArticle In lShCartItemArticleCollObs
                                RequestSupplierStockArticleCollObs.Remove(lArticle)
                            Next

                    End Select

                End If

                If RequestSupplierStockArticleCollObs.Count = 0 Then lDoContinue = False

            End While

        Catch ex As Exception

            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{97FF0ACF-EA74-4E64-ABF4-B48F8543AE6F}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lFriendlyCode = -1

        Finally

            ' Runs even after an exception, so the recurring stock process is started whenever it
            ' is not already enabled.
            If Not RequestSupplierStockProcess.IsEnabled Then RequestSupplierStockProcess.Start()


        End Try

        Return lFriendlyCode

    End Function

    Private Async Function EIF00_RequestStockByArticleName_V0(pArticleCollObs As ObservableCollection(Of String)) As Task(Of TGLBReturnStruct)

        ' Task.Run moves the synchronous request onto the thread pool, so the awaiting caller's
        ' thread is not blocked while the request runs.
        Return Await Task.Run(Function() EIF00_RequestStockByArticleName_V0_impl(pArticleCollObs))

    End Function

End Class
