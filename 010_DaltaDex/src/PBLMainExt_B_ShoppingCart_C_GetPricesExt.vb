' Prices shopping-cart articles through a single remote pricing call and fills in their
' alternative articles in the background. AddArticleBySearchedArticleNumber validates the brand
' and typed code, normalizes the code per brand, activates a cart if needed, prices the article
' without alternatives and adds it to the cart. The BackgroundWorkerGetAlternatives handlers price
' requested names in batches with alternatives, push each item's alternatives onto matching cart
' items as progress, and on completion start a stock lookup for the alternatives and write the
' carts to XML. All methods share TBrandCollobs (loaded on demand), TShoppingCartActive and
' TLogCollObs, and report Int16 codes where 0 is success and -1 means an exception was logged with
' the last vFuncId position.
Option Compare Text

Imports Telerik.Windows.Controls.GridView
Imports DaltaDex.ENUMS
Imports DaltaDex.SL
Imports LyTRF03C_WMSExternal
Imports LyINV00C_TRF03.SL
Imports LyPRP_BPR
Imports DaltaDex.EXT
Imports System.ComponentModel
Imports LyARTICS.SL
Imports LyARTICS
Imports DaltaDex.WINShoppingCart
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions
Imports System.Windows.Input

Partial Public Class PBLMainExt

    Inherits PBLMainBase

#Region "Methods"



    ''' <summary>
    ''' Returns 0 on success, -100/-101/-102 for a missing brand, a blank code or a code without
    ''' letters or digits, and -1 after a logged exception; other values come from
    ''' SelectShoppingCartToActivate, the pricing call or AddToShoppingCart. When a matching cart is
    ''' already active, vError keeps its default 0 and pricing proceeds.
    ''' </summary>
    Public Function AddArticleBySearchedArticleNumber() As Int16

        ' Updated before each step so the exception log can report how far the method got.
        Dim vFuncId As String = "?.?"

        Dim vError As Int16
        Dim vTBINVPricingGroupInfoSLTStruct_V1 As TBINVPricingGroupInfoSLTStruct_V1
        Dim vArticleFullName As String = String.Empty

        Try

            vFuncId = "1.0"

            ' The wait cursor is reset in Finally, which also runs for the early Return statements
            ' inside this Try.
            Mouse.OverrideCursor = Cursors.Wait

            vTBINVPricingGroupInfoSLTStruct_V1 = New TBINVPricingGroupInfoSLTStruct_V1()
            Dim vArticleNameCollObs As New ObservableCollection(Of String)

            Dim vTShoppingCartItemCollObs As New TShoppingCartItemCollObsType

            vFuncId = "1.1"

            If SearchTBrand Is Nothing Then

                vFuncId = "2.0"

                UpdateStatusBarMessage(My.Resources.You_must_select_a_brand, TStatusBarMessageTypeEnum.Validation, 5)

                Return -100

            End If

            If String.IsNullOrWhiteSpace(SearchArticleCode) Then

                vFuncId = "3.0"

                UpdateStatusBarMessage(My.Resources.You_must_enter_an_article_code, TStatusBarMessageTypeEnum.Validation, 5)

                Return -101

            End If

            ' A code made only of separators, such as "--/", is empty once non-alphanumerics are
            ' stripped, so it is rejected here; this also guarantees the normalized name below has
            ' at least one character for Last and Chars(0).
            If Regex.Replace(SearchArticleCode, "[^a-zA-Z0-9]", "").Length = 0 Then

                vFuncId = "4.0"

                UpdateStatusBarMessage(My.Resources.Enter_at_least_1_alphanumeric_, TStatusBarMessageTypeEnum.Validation, 5)

                Return -102
            End If

            vFuncId = "1.2"

            ' Set before the activation check so that a cart opened by another search method
            ' causes a different cart to be selected.
            LastTSearchMethod = TSearchMethodEnum.ArticleName

            vArticleFullName = SearchTBrand.fldShortCode & "-" & Regex.Replace(SearchArticleCode.Trim, "[^a-zA-Z0-9]", "").ToUpper

            ' Keeps only ASCII letters and digits, trimmed and uppercased: " ab-12 " becomes
            ' "AB12".
            Dim vArticleName As String = Regex.Replace(SearchArticleCode.Trim, "[^a-zA-Z0-9]", "").ToUpper

            ' For FI the code is left-padded with zeros to 13 characters and, when it ends in a
            ' non-digit, the third character becomes "K": "123X" pads to "000000000123X" and ends
            ' as "00K000000123X". Codes longer than 13 are not shortened.
            If SearchTBrand.fldShortCode.ToUpper = "FI" Then
                vArticleName = vArticleName.PadLeft(13, "0"c)

                If Not IsNumeric(vArticleName.Last) Then
                    vArticleName = vArticleName.Remove(2, 1).Insert(2, "K")
                End If
            ElseIf SearchTBrand.fldShortCode.ToUpper = "ME" Then
                If IsNumeric(vArticleName.Chars(0)) Then
                    vArticleName = vArticleName.Insert(0, "A")
                End If
            ElseIf SearchTBrand.fldShortCode.ToUpper = "IV" Then
                If vArticleName.StartsWith("0") Then
                    vArticleName = vArticleName.TrimStart("0"c)
                End If
            End If

            ' Selection only runs when no cart is active or the active cart was opened by a
            ' different search method.
            If IsNothing(TShoppingCartActive) OrElse (Not TShoppingCartActive.TSearchMethod = LastTSearchMethod) Then

                vFuncId = "2.1"

                vError = SelectShoppingCartToActivate()

            End If

            If vError = 0 Then

                ' The "<short code>-<name>" form is what the pricing method splits on "-" to find
                ' the brand again.
                Dim vArticleCode As String = String.Format("{0}-{1}", SearchTBrand.fldShortCode, vArticleName)

                vArticleNameCollObs.Add(vArticleCode)

                ' Alternatives are not requested for a single typed article; they are loaded later
                ' by the background worker.
                vError = CalculatePriceForArticleNameCollObs(vArticleNameCollObs, False, TShoppingCartActive.IsRenleTorOrder, vTShoppingCartItemCollObs)

                ' Only a pricing failure shows an error message here; a nonzero result from
                ' AddToShoppingCart is returned silently.
                If vError = 0 Then

                    vError = AddToShoppingCart(vTShoppingCartItemCollObs)

                    If vError = 0 Then

                        vFuncId = "1.10"

                        UpdateStatusBarMessage(My.Resources.Succesfully_added_article_to_b, TStatusBarMessageTypeEnum.Info, 0)
                    End If

                Else

                    UpdateStatusBarMessage(My.Resources.Something_went_wrong_trying_to2, TStatusBarMessageTypeEnum.Errorr, 0)

                End If

            End If

        Catch ex As Exception

            ' Logs the exception with a fixed GUID for this catch site, the error code reached so
            ' far and the step position, then returns -1.
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{189B055B-5628-442A-B46A-2A6D2E134424}")
            TLog.FriendlyCode = vError
            TLog.Message = "Exception occurred"
            TLog.Position = vFuncId

            TLogCollObs.Add(TLog)

            vError = -1

        Finally
            Mouse.OverrideCursor = Nothing

        End Try

        Return vError

    End Function

    ''' <summary>
    ''' Runs on the worker thread and only acts when the argument is a
    ''' GetAlternativesDoWorkEventArgs; otherwise e.Result stays Nothing. The result maps each
    ''' requested name, and each returned article name, to its alternatives.
    ''' </summary>
    Private Sub BackgroundWorkerGetAlternatives_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorkerGetAlternatives.DoWork

        Dim vFuncId As String = "?.?"

        Dim vError As Int16
        Dim vBrandName As String
        Dim vBrandArticleName As String
        Dim vTBrand As BriteVex.EXT.TARTTransExt = Nothing
        Dim vErrorMessage = String.Empty
        Dim vArticleCollObs As TArticleCollObsType

        Dim vArticlePricingGroupInfo As New TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4

        Try

            vFuncId = "1.0"

            If TypeOf sender Is BackgroundWorker AndAlso e.Argument.GetType().Equals(GetType(GetAlternativesDoWorkEventArgs)) Then

                vFuncId = "1.1"

                Dim vDict As New Dictionary(Of String, TArticleCollObsType)
                Dim vWorker As BackgroundWorker = CType(sender, BackgroundWorker)
                Dim vGetAlternativesDoWorkEventArgs As GetAlternativesDoWorkEventArgs = CType(e.Argument, GetAlternativesDoWorkEventArgs)
                Dim vArticleNameCollobs As New ObservableCollection(Of String)
                Dim vTShoppingCartItemCollObs As New TShoppingCartItemCollObsType

                vFuncId = "1.2"

                For Each vArticleName In vGetAlternativesDoWorkEventArgs.ArticleNames

                    vFuncId = "1.3"

                    ' Every requested name gets an empty entry first, so names with an unknown
                    ' brand or no pricing still appear in the result; Dictionary.Add throws on a
                    ' duplicate name, which ends the run in the Catch with no result.
                    vDict.Add(vArticleName, New TArticleCollObsType)

                    Dim vArray As String() = vArticleName.Split("-"c)

                    vFuncId = "1.4"

                    ' Brands are loaded once on demand; the error from GetAllBrands is overwritten
                    ' by later calls.
                    If TBrandCollobs Is Nothing Then

                        vFuncId = "1.5"

                        vError = GetAllBrands()
                    End If

                    ' String.Equals is ordinal and case-sensitive regardless of Option Compare
                    ' Text, so the prefix must match the short code's case exactly; names whose
                    ' prefix matches no brand are not priced.
                    vTBrand = TBrandCollobs.FirstOrDefault(Function(b) b.fldShortCode.Equals(vArray(0)))


                    If Not vTBrand Is Nothing Then

                        vArticleNameCollobs.Add(vArticleName)

                        ' Prices every fifth accepted name as one batch: with 12 accepted names,
                        ' calls happen after the 5th and 10th and the last 2 are priced after the
                        ' loop. A failed batch is not cleared, so its names are retried with the
                        ' next ones when the count reaches 10.
                        If vArticleNameCollobs.Count Mod 5 = 0 Then

                            vError = CalculatePriceForArticleNameCollObs(vArticleNameCollobs, True, TShoppingCartActive.IsRenleTorOrder, vTShoppingCartItemCollObs)

                            If vError = 0 Then

                                For Each vTShoppingCartItem In vTShoppingCartItemCollObs

                                    ' Keyed by the name the server returned, which may differ from
                                    ' the requested name; the indexer then adds a new key rather
                                    ' than replacing the requested one.
                                    vDict(vTShoppingCartItem.TArticle.Name) = New TArticleCollObsType(vTShoppingCartItem.TArticle.Alters)

                                    ' Each priced item is reported separately so the cart grids
                                    ' update while later batches are still running.
                                    vWorker.ReportProgress(0, New KeyValuePair(Of String, TArticleCollObsType)(vTShoppingCartItem.TArticle.Name, vDict(vTShoppingCartItem.TArticle.Name)))

                                Next

                                ' New collections are needed because the pricing method appends to
                                ' the item collection instead of clearing it.
                                vArticleNameCollobs = New ObservableCollection(Of String)
                                vTShoppingCartItemCollObs = New TShoppingCartItemCollObsType

                            End If

                        End If

                    End If

                Next

                ' Prices the remaining names that did not fill a batch of five.
                If vArticleNameCollobs.Count > 0 Then

                    vError = CalculatePriceForArticleNameCollObs(vArticleNameCollobs, True, TShoppingCartActive.IsRenleTorOrder, vTShoppingCartItemCollObs)

                    If vError = 0 Then

                        For Each vTShoppingCartItem In vTShoppingCartItemCollObs

                            vDict(vTShoppingCartItem.TArticle.Name) = New TArticleCollObsType(vTShoppingCartItem.TArticle.Alters)

                            vWorker.ReportProgress(0, New KeyValuePair(Of String, TArticleCollObsType)(vTShoppingCartItem.TArticle.Name, vDict(vTShoppingCartItem.TArticle.Name)))

                        Next

                    End If

                End If

                ' Count is 0 only when no article names were passed, in which case the result is
                ' Nothing.
                If Not vDict Is Nothing AndAlso vDict.Count > 0 Then

                    e.Result = vDict

                    vFuncId = "1.13"

                Else

                    e.Result = Nothing

                    vFuncId = "1.14"

                End If

            End If

        Catch ex As Exception

            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{39E6EA79-9B06-48B2-9D42-C6FEAAE44294}")
            TLog.FriendlyCode = vError
            TLog.Message = "Exception occurred"
            TLog.Position = vFuncId

            TLogCollObs.Add(TLog)

            vError = -1

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Receives one name and its alternatives per report and replaces the Alters of every
    ''' active-cart item with that name; = compares case-insensitively under Option Compare Text.
    ''' All three cart grids are rebound after each report.
    ''' </summary>
    Private Sub BackgroundWorkerGetAlternatives_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles BackgroundWorkerGetAlternatives.ProgressChanged

        Dim vFuncId As String = "?.?"

        Dim vError As Int16

        Try

            vFuncId = "1.0"

            If TypeOf sender Is BackgroundWorker Then

                vFuncId = "1.1"

                If TypeOf e.UserState Is KeyValuePair(Of String, TArticleCollObsType) Then

                    Dim vUserState As KeyValuePair(Of String, TArticleCollObsType) = CType(e.UserState, KeyValuePair(Of String, TArticleCollObsType))

                    vFuncId = "1.2"

                    For Each vTShoppingCartItem In TShoppingCartActive.TShoppingCartItemCollObs

                        vFuncId = "1.3"

                        If vTShoppingCartItem.TArticle.Name = vUserState.Key Then

                            vFuncId = "1.4"

                            ' A fresh collection per report means repeated reports replace the
                            ' alternatives instead of accumulating them.
                            vTShoppingCartItem.TArticle.Alters = New TArticleCollObsType

                            For Each vTArticle In vUserState.Value

                                vFuncId = "1.5"

                                vTShoppingCartItem.TArticle.Alters.Add(vTArticle)

                            Next

                        End If

                    Next

                    WINMain.UCRadGridViewShoppingCartItems.RadGridViewShoppingCartItems.Rebind()
                    WINMain.UCRadGridViewShoppingCartItems2.RadGridViewShoppingCartItems.Rebind()
                    WINMain.UCRadGridViewShoppingCartItemsOrderOverview.RadGridViewShoppingCartItems.Rebind()

                End If

            End If

        Catch ex As Exception

            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{B12E9EED-3F80-4256-B69B-58535C6FF82F}")
            TLog.FriendlyCode = vError
            TLog.Message = "Exception occurred"
            TLog.Position = vFuncId

            TLogCollObs.Add(TLog)

            vError = -1

        End Try

    End Sub

    ''' <summary>
    ''' Collects the names of all alternatives from the worker's dictionary, without repeats, starts
    ''' the stock lookup for them and then writes the carts to XML. The requested article names
    ''' themselves are not sent for stock, only their alternatives.
    ''' </summary>
    Private Sub BackgroundWorkerGetAlternatives_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorkerGetAlternatives.RunWorkerCompleted

        Dim vFuncId As String = "?.?"

        Dim vError As Int16
        Dim vDict As Dictionary(Of String, TArticleCollObsType)
        Dim vGetStockInformationDoWorkEventArgs As GetStockInformationDoWorkEventArgs

        Try

            vFuncId = "1.0"

            vDict = New Dictionary(Of String, TArticleCollObsType)

            vGetStockInformationDoWorkEventArgs = New GetStockInformationDoWorkEventArgs()

            If Not e.Result Is Nothing Then

                vFuncId = "1.1"

                If TypeOf e.Result Is Dictionary(Of String, TArticleCollObsType) Then

                    vFuncId = "1.2"

                    vDict = CType(e.Result, Dictionary(Of String, TArticleCollObsType))

                    For Each vArticleCollObs In vDict

                        vFuncId = "1.3"

                        For Each vTArticle In vArticleCollObs.Value

                            vFuncId = "1.4"

                            If Not vGetStockInformationDoWorkEventArgs.ArticleNames.Contains(vTArticle.Name) Then

                                vFuncId = "1.5"

                                vGetStockInformationDoWorkEventArgs.ArticleNames.Add(vTArticle.Name)

                            End If

                        Next

                    Next

                    If vError = 0 Then

                        vFuncId = "1.6"

                        vGetStockInformationDoWorkEventArgs.ArticleCategoryId = ArticleCategroryId

                        ' The task is not awaited, so the XML write below runs without waiting for
                        ' stock information, and exceptions inside the task are not seen by this
                        ' Catch.
                        Task.Run(Sub() GetStockInformationDoWork(vGetStockInformationDoWorkEventArgs))

                    End If

                    If vError = 0 Then

                        vFuncId = "1.7"

                        vError = XmlTShoppingCartCollObsWrite()

                    End If

                End If

            End If

        Catch ex As Exception

            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{0857BADE-9F2A-4B54-9374-40729F441F94}")
            TLog.FriendlyCode = vError
            TLog.Message = "Exception occurred"
            TLog.Position = vFuncId

            TLogCollObs.Add(TLog)

            vError = -1

        End Try

    End Sub

    ''' <summary>
    ''' Sends all names in one remote call and appends one cart item per returned entry to the
    ''' caller's collection, which is not cleared first. Returns the GetAllBrands error, the server
    ''' ReturnCode or -1 after a logged exception.
    ''' </summary>
    Public Function CalculatePriceForArticleNameCollObs(ByVal pArticleNameCollObs As ObservableCollection(Of String), ByVal pIncludeAlternatives As Boolean, ByVal pIsRenleTorOrder As Boolean, ByRef pTShoppingCartItemCollObs As TShoppingCartItemCollObsType) As Int16

        Dim vFuncId As String = "?.?"

        Dim vError As Int16
        Dim vArticleNamePricesCollStruct As TINVArticlePriceInfoCollStruct
        Dim vTINVArticlePriceInfoStruct As TINVArticlePriceInfoStruct
        Dim vTShoppingCartItem As TShoppingCartItemType

        Dim vBrandShortCode As String

        Try

            ' Every nested struct and list is created before the call; the response replaces this
            ' request object entirely.
            vArticleNamePricesCollStruct = New TINVArticlePriceInfoCollStruct
            vArticleNamePricesCollStruct.FlxTGLBReturn = New TGLBReturnStruct
            vArticleNamePricesCollStruct.FlxTINVArticlePriceInfoStructColl = New List(Of TINVArticlePriceInfoStruct)

            If TBrandCollobs Is Nothing OrElse TBrandCollobs.Count = 0 Then

                vError = GetAllBrands()

            End If

            If vError = 0 Then

                For Each vArticleName In pArticleNameCollObs

                    vTINVArticlePriceInfoStruct = New TINVArticlePriceInfoStruct
                    vTINVArticlePriceInfoStruct.FlxArticleName = vArticleName
                    vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1 = New TARTARTICStruct_V1
                    vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.TGLBReturn = New TGLBReturnStruct
                    vTINVArticlePriceInfoStruct.FlxTGLBReturn = New TGLBReturnStruct
                    vTINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl = New List(Of TINVArticlePriceInfoCollItemStruct)

                    vArticleNamePricesCollStruct.FlxTINVArticlePriceInfoStructColl.Add(vTINVArticlePriceInfoStruct)

                Next

                ' Passes the company uid, article and sales categories, currency and both flags;
                ' pIncludeAlternatives controls whether alternative entries come back.
                vArticleNamePricesCollStruct = Thrift03Client.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(TRELCompa.fldRELUid, ArticleCategroryId, SalesCategoryId, ActiveCurrency, pIncludeAlternatives, pIsRenleTorOrder, String.Empty, String.Empty, vArticleNamePricesCollStruct)

                ' ReturnCode is read before the IsNothing test, so a Nothing response throws and
                ' the method returns -1.
                vError = vArticleNamePricesCollStruct.FlxTGLBReturn.ReturnCode

                If vError = 0 AndAlso Not IsNothing(vArticleNamePricesCollStruct) Then

                    For Each vTINVArticlePriceInfoStruct In vArticleNamePricesCollStruct.FlxTINVArticlePriceInfoStructColl

                        ' A non-blank server name means the requested code was recognised;
                        ' otherwise the item is built from the requested name alone.
                        If Not String.IsNullOrWhiteSpace(vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName) Then

                            vFuncId = "1.8a"

                            vTShoppingCartItem = New TShoppingCartItemType
                            vTShoppingCartItem.TArticle = New TArticleType
                            vTShoppingCartItem.TArticle.Name = vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName
                            vTShoppingCartItem.TArticle.Description1 = vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription1

                            ' When the server name differs, Description2 starts with the requested
                            ' code, e.g. "(FI-123) " plus the server text; otherwise it is Nothing
                            ' here and & treats it as empty, leaving a leading space.
                            If Not vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldName = vTINVArticlePriceInfoStruct.FlxArticleName Then
                                vTShoppingCartItem.TArticle.Description2 = String.Format("({0})", vTINVArticlePriceInfoStruct.FlxArticleName)
                            End If
                            vTShoppingCartItem.TArticle.Description2 = vTShoppingCartItem.TArticle.Description2 & " " & vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription2

                            ' An "UNAVAILABLE" description, in any case, flags the article and
                            ' replaces the text with the localized warning.
                            If vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription2.ToUpper = "UNAVAILABLE" Then
                                vTShoppingCartItem.TArticle.IsUnavailable = True
                                vTShoppingCartItem.TArticle.Description2 = My.Resources.Unavailable_cannot_be_ordered
                            End If

                            vTShoppingCartItem.TArticle.Description3 = vTINVArticlePriceInfoStruct.FlxTARTARTICStruct_V1.FldDescription3
                            vTShoppingCartItem.TArticle.SalesPrice = vTINVArticlePriceInfoStruct.FlxGrossPrice
                            vTShoppingCartItem.TArticle.Currency = ActiveCurrency
                            vTShoppingCartItem.TArticle.Discount = vTINVArticlePriceInfoStruct.FlxDiscount
                            vTShoppingCartItem.TArticle.MinimumOrderQuantity = vTINVArticlePriceInfoStruct.FlxMinimumOrderQuantity
                            vTShoppingCartItem.TArticle.Multiply = vTINVArticlePriceInfoStruct.FlxMultiply
                            vTShoppingCartItem.TArticle.PurchasePrice = vTINVArticlePriceInfoStruct.FlxCalculatedPrice
                            vTShoppingCartItem.TArticle.ScrapValue = vTINVArticlePriceInfoStruct.FlxScrapValue

                            ' The brand short code is the text before the first "-" of the
                            ' requested name; if no brand matches, reading fldCode from Nothing
                            ' throws and the whole call returns -1.
                            vBrandShortCode = Split(vTINVArticlePriceInfoStruct.FlxArticleName, "-")(0)

                            vTShoppingCartItem.TArticle.Brand = TBrandCollobs.FirstOrDefault(Function(b) b.fldShortCode = vBrandShortCode).fldCode

                            vTShoppingCartItem.TArticle.HasValidatedPrice = True
                            ' Quantity starts at the minimum order quantity; Convert.ToInt16
                            ' throws on values above 32767.
                            vTShoppingCartItem.Quantity = Convert.ToInt16(vTShoppingCartItem.TArticle.MinimumOrderQuantity)

                            For Each vTINVArticlePriceInfoCollItemStruct In vTINVArticlePriceInfoStruct.FlxTINVArticlePriceInfoAlternativesStructColl

                                    vFuncId = "6.0"

                                    ' Alternatives with a calculated price of zero or less are
                                    ' skipped; kept ones carry prices but no minimum quantity or
                                    ' multiply.
                                    If Not IsNothing(vTINVArticlePriceInfoCollItemStruct) AndAlso vTINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice > 0 Then

                                        Dim vArticleAlternative = New TArticleType
                                        vArticleAlternative.Name = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldName
                                        vArticleAlternative.Description1 = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription1
                                        vArticleAlternative.Description2 = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription2
                                        vArticleAlternative.Description3 = vTINVArticlePriceInfoCollItemStruct.FlxTARTARTICStruct_V1.FldDescription3
                                        vArticleAlternative.PurchasePrice = vTINVArticlePriceInfoCollItemStruct.FlxCalculatedPrice
                                        vArticleAlternative.SalesPrice = vTINVArticlePriceInfoCollItemStruct.FlxGrossPrice
                                        vArticleAlternative.Currency = ActiveCurrency
                                        vArticleAlternative.Discount = vTINVArticlePriceInfoCollItemStruct.FlxDiscount
                                        vArticleAlternative.ScrapValue = vTINVArticlePriceInfoCollItemStruct.FlxScrapValue

                                        vArticleAlternative.HasValidatedPrice = True

                                        vFuncId = "6.2"

                                        vTShoppingCartItem.TArticle.Alters.Add(vArticleAlternative)

                                        vFuncId = "6.3"
                                    End If

                                Next


                        Else

                            'Artikel code is niet goed

                            vFuncId = "1.8b"

                            ' An unrecognised code becomes a zero-priced item with quantity 1 and
                            ' the requested name, still marked HasValidatedPrice.
                            vTShoppingCartItem = New TShoppingCartItemType
                            vTShoppingCartItem.TArticle = New TArticleType
                            vTShoppingCartItem.TArticle.Name = vTINVArticlePriceInfoStruct.FlxArticleName
                            vTShoppingCartItem.TArticle.Description1 = String.Empty
                            vTShoppingCartItem.TArticle.Description2 = String.Empty
                            vTShoppingCartItem.TArticle.Description3 = String.Empty
                            vTShoppingCartItem.TArticle.SalesPrice = 0D
                            vTShoppingCartItem.TArticle.Currency = ActiveCurrency
                            vTShoppingCartItem.TArticle.Discount = 0D

                            vTShoppingCartItem.TArticle.PurchasePrice = 0D

                            vTShoppingCartItem.TArticle.ScrapValue = 0D

                            vBrandShortCode = Split(vTINVArticlePriceInfoStruct.FlxArticleName, "-")(0)

                            vTShoppingCartItem.TArticle.Brand = TBrandCollobs.FirstOrDefault(Function(b) b.fldShortCode = vBrandShortCode).fldCode

                            vTShoppingCartItem.TArticle.HasValidatedPrice = True
                            vTShoppingCartItem.Quantity = 1
                            vFuncId = "1.9b"

                        End If

                        ' Both branches append, so the output holds one item per returned entry in
                        ' the server's order.
                        pTShoppingCartItemCollObs.Add(vTShoppingCartItem)

                    Next

                End If

            End If

        Catch ex As Exception

            ' Logs the exception with this method's GUID, the last error code and step position;
            ' the items appended before the failure stay in the caller's collection.
            TLog = New TLogType()
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{4A8DD2DB-4F33-45CE-BE68-4EC0EBF61F0F}")
            TLog.FriendlyCode = vError
            TLog.Message = "Exception occurred"
            TLog.Position = vFuncId

            TLogCollObs.Add(TLog)

            vError = -1

        Finally

        End Try

        Return vError

    End Function


#End Region

End Class
