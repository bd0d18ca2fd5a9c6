' Manages the shopping carts held by PBLMainExt: creating a cart from a typed reference, creating
' or choosing one through a selection dialog, activating one and deleting one, and saving the cart
' list through XmlTShoppingCartCollObsWrite after changes. ActivateShoppingCart is the hub:
' CreateShoppingCart and SelectShoppingCartToActivate both end in it. It marks the active cart,
' saves, recalculates prices, queues a stock lookup and switches the main window to the matching
' search or cart view. The stock lookup, GetStockInformation, asks a Thrift service about each
' article name and writes the figures into the active cart's articles and their alternatives.
' Methods return 0 on success and -1 after a caught exception, with -100 for a rejected or
' cancelled request; each keeps a position breadcrumb that is logged with the exception. Option
' Compare Text makes the = comparisons between strings in this file ignore case.
Option Compare Text

Imports TRF03_PriceComputerWrap
Imports LyBAS01W
Imports System.Xaml
Imports System.Security.Permissions
Imports System.Windows.Xps.Packaging
Imports System.Windows.Xps
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Input
Imports LyINV00W.ENUMS.TYQSearchMethodEnum
Imports DaltaDex.INTERFACES
Imports DaltaDex.EXT
Imports LyDoc
Imports LyINV00W
Imports LyBAS01T
Imports LyBAS01T.ENUMS.TBASValidateTypeEnum
Imports LyINV00T
Imports LyREL00T
Imports DaltaDex.ENUMS
Imports DaltaDex.STRUCTS
Imports LyPRP01T.GCC
Imports LyREL00W

Partial Public Class PBLMainExt : Inherits PBLMainBase

#Region "MAIN"

    ''' <summary>
    ''' Opens one Thrift HTTP connection with a binary protocol and queries stock for each name in
    ''' turn, passing TRELCompa.fldRELUid as the first argument. A failed call for one name is
    ''' logged and sets -1, but the loop carries on, and the next name overwrites that code. The
    ''' result is therefore the return code of the last name only. An empty list makes no call and
    ''' returns 0. Each name whose call returns without an exception is recorded once in
    ''' RequestSupplierStockArticleCollObs, whatever its return code.
    ''' </summary>
    Private Function GetStockInformation(ByVal pArticleNames As ObservableCollection(Of String)) As Short
        Dim mPosition As String = "?.?"
        Dim mReturnCode As Short

        Dim mTHttpClient As Thrift.Transport.THttpClient = Nothing
        Dim mTProtocol As Thrift.Protocol.TProtocol = Nothing
        Dim mWMS03Client As BTRF03ServiceSL.Client = Nothing

        Dim mTHttpClientSync As Thrift.Transport.THttpClient = Nothing
        Dim mTProtocolSync As Thrift.Protocol.TProtocol = Nothing
        Dim mWMS03ClientSync As BTRF03ServiceSL.Client = Nothing
        Dim mTWMSStockInformationStruct As TWMSStockInformationStruct_V2
        Dim mMessage As String = String.Empty

        Try
            mPosition = "1.0"
            mTWMSStockInformationStruct = New TWMSStockInformationStruct_V2

            mPosition = "1.1"
            mTHttpClient = New Thrift.Transport.THttpClient(New Uri(Thrift03HttpClientUri))
            mTProtocol = New Thrift.Protocol.TBinaryProtocol(mTHttpClient)

            mTHttpClient.Open()
            mWMS03Client = New BTRF03ServiceSL.Client(mTProtocol)

            mPosition = "1.2"
            For Each lArticleName As String In pArticleNames
                mPosition = "1.3"
                Try
                    ' The server reports success or failure through TGLBReturn, and its ReturnCode
                    ' decides below whether the cart is updated.
                    mTWMSStockInformationStruct = mWMS03Client.WMS01_GetStockInformationByArticleName_V3(TRELCompa.fldRELUid, lArticleName)
                    mReturnCode = mTWMSStockInformationStruct.TGLBReturn.ReturnCode
                    mMessage = mTWMSStockInformationStruct.TGLBReturn.Message

                    If Not RequestSupplierStockArticleCollObs.Contains(lArticleName) Then
                        RequestSupplierStockArticleCollObs.Add(lArticleName)
                    End If

                Catch ex As Exception
                    TLog = New TLogType
                    TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                    TLog.ClassName = Me.GetType().FullName
                    TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
                    TLog.Exception = ex
                    ' The fixed Guid identifies this catch site in the log, and Position tells how
                    ' far the method got before the exception.
                    TLog.UniqueLocation = New Guid("{EE34020F-6D4B-4FFF-BDCB-2D644EE20450}")
                    TLog.FriendlyCode = mReturnCode
                    TLog.Message = "Exception occurred"
                    TLog.Position = mPosition
                    TLogCollObs.Add(TLog)
                    mReturnCode = -1

                End Try

                ' Only a zero return code for this name updates the cart; a nonzero server code or
                ' the -1 from the catch leaves the articles as they were.
                If mReturnCode = 0 Then

                    'Update shopping cart info with stockinformation
                    If Not TShoppingCartActive Is Nothing AndAlso Not TShoppingCartActive.TShoppingCartItemCollObs Is Nothing Then
                        mPosition = "1.4"
                        For Each mTShoppingCartItem As TShoppingCartItemType In TShoppingCartActive.TShoppingCartItemCollObs
                            mPosition = "1.5"
                            ' Under Option Compare Text this match ignores case, so "ab12" matches
                            ' "AB12". Every item with that article name gets the same four values.
                            If mTShoppingCartItem.TArticle.Name = lArticleName Then
                                mPosition = "1.6"
                                mTShoppingCartItem.TArticle.QuantityLocalStock = mTWMSStockInformationStruct.LocalStock
                                mTShoppingCartItem.TArticle.QuantityCentralStock = mTWMSStockInformationStruct.CentralStock
                                mTShoppingCartItem.TArticle.EstimatedDeliveryTime = mTWMSStockInformationStruct.EstimatedDeliveryTime
                                mTShoppingCartItem.TArticle.StockCheckedWithSupplier = mTWMSStockInformationStruct.CheckedWithSupplier
                            End If

                            ' The alternatives of every item are scanned, not only those of the
                            ' item whose own article matched.
                            If Not mTShoppingCartItem.TArticle.Alters Is Nothing Then
                                mPosition = "1.7"
                                For Each mArticleAlter As TArticleType In mTShoppingCartItem.TArticle.Alters
                                    mPosition = "1.8"
                                    If mArticleAlter.Name = lArticleName Then
                                        mPosition = "1.9"
                                        mArticleAlter.QuantityLocalStock = mTWMSStockInformationStruct.LocalStock
                                        mArticleAlter.QuantityCentralStock = mTWMSStockInformationStruct.CentralStock
                                        mArticleAlter.EstimatedDeliveryTime = mTWMSStockInformationStruct.EstimatedDeliveryTime
                                        mArticleAlter.StockCheckedWithSupplier = mTWMSStockInformationStruct.CheckedWithSupplier
                                    End If
                                Next

                                ' This re-sort runs for every item with a non-null Alters on each
                                ' successful name, whether or not anything matched. The list ends
                                ' ordered by local stock, then central stock, then supplier stock,
                                ' all descending, so an alternative with local 0 and central 5
                                ' comes before one with local 0 and central 2. A new collection is
                                ' built and assigned rather than sorted in place.
                                mTShoppingCartItem.TArticle.Alters = New TArticleCollObsType(mTShoppingCartItem.TArticle.Alters.OrderByDescending(Function(lItem) lItem.QuantityLocalStock).ThenByDescending(Function(lItem) lItem.QuantityCentralStock).ThenByDescending(Function(lItem) lItem.QuantitySupplierStock))

                            End If


                        Next
                    End If

                End If
            Next

        Catch ex As Exception
            ' This outer catch covers failures outside the per-name try, such as building the URI
            ' or opening the connection, and ends the whole loop.
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{96DF1A1A-E3F1-4D23-9CD2-6F2D5E085BC9}")
            TLog.FriendlyCode = mReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = mPosition
            TLogCollObs.Add(TLog)
            mReturnCode = -1

        Finally
            ' The client, transport and protocol are each disposed only if they were created, so a
            ' failure while opening still releases what exists.
            If mWMS03Client IsNot Nothing Then
                mWMS03Client.Dispose()
            End If

            If mTHttpClient IsNot Nothing Then
                mTHttpClient.Dispose()
            End If

            If mTProtocol IsNot Nothing Then
                mTProtocol.Dispose()
            End If

        End Try

        Return mReturnCode
    End Function


    ''' <summary>
    ''' Validates TShoppingCartToAddReference, asks WINCreateShoppingCart to confirm, adds a new cart and
    ''' activates it. Returns -100 on validation failure or when not confirmed and -1 on exception.
    ''' </summary>
    Public Function CreateShoppingCart() As Short
        Dim mPosition As String = "?.?"
        Dim mReturnCode As Short
        Dim mTShoppingCart As TShoppingCartType = Nothing

        Try
            mPosition = "1.0"
            ' A whitespace-only reference is cleared so the input shows empty, while the
            ' invalid-character branch keeps the text so the user can correct it.
            If String.IsNullOrWhiteSpace(TShoppingCartToAddReference) Then
                TShoppingCartToAddReference = String.Empty
                NotValidReferenceMessage = My.Resources.Reference_can_not_be_empty
                IsNotValidTShoppingCartToAddReference = True
                UpdateStatusBarMessage(NotValidReferenceMessage, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                mReturnCode = -100

            ElseIf (ContainsInvalidFileNameChars(TShoppingCartToAddReference)) Then
                NotValidReferenceMessage = My.Resources.Reference_contains_invalid_cha
                IsNotValidTShoppingCartToAddReference = True
                UpdateStatusBarMessage(NotValidReferenceMessage, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                mReturnCode = -100

            End If

            ' mReturnCode starts at 0, so only a reference that passes both checks reaches the
            ' confirmation dialog.
            If mReturnCode = 0 Then
                mPosition = "1.9"
                ' The cart is made only when the user confirms it in the create dialog.
                Dim mWINCreateShoppingCart As New WINCreateShoppingCart
                mWINCreateShoppingCart.ShoppingCartReference = TShoppingCartToAddReference.Trim
                mWINCreateShoppingCart.Owner = Window.GetWindow(WINMain)
                mWINCreateShoppingCart.ShowDialog()
                If mWINCreateShoppingCart.DialogResult <> True Then mReturnCode = -100
            End If

            If mReturnCode = 0 Then
                mPosition = "2.0"
                mTShoppingCart = New TShoppingCartType
                mTShoppingCart.Reference = TShoppingCartToAddReference.Trim
                mTShoppingCart.TSearchMethod = DaltaDex.ENUMS.TSearchMethodEnum.ArticleName
                ' Carts made here always start with search method ArticleName and this fixed
                ' platform, while SelectShoppingCartToActivate uses LastTSearchMethod instead.
                mTShoppingCart.TARTSearchPlatform = BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum.Peugeot_Citroen

                ' Ids come from the shared MaxShoppingCartId counter, which is raised before use,
                ' so a counter of 7 gives this cart Id 8. SelectShoppingCartToActivate uses the
                ' same counter.
                MaxShoppingCartId = MaxShoppingCartId + 1
                mTShoppingCart.Id = MaxShoppingCartId

                ' The list is not saved here; ActivateShoppingCart saves it after setting the
                ' IsActive flags.
                TShoppingCartCollObs.Add(mTShoppingCart)

                If mReturnCode = 0 Then
                    mPosition = "2.1"
                    mReturnCode = ActivateShoppingCart(mTShoppingCart)

                    If mReturnCode = 0 Then
                        mPosition = "2.2"
                    End If

                    ' The input is reset and Ready is shown even when activation returns a nonzero
                    ' code; that code is still returned.
                    TShoppingCartToAddReference = String.Empty
                    IsValidTShoppingCartToAddReference = True
                    UpdateStatusBarMessage(My.Resources.Ready, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    mPosition = "2.3"

                End If

            End If


        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{608F8E87-1977-4588-BCE3-7FFB5940CFA4}")
            TLog.FriendlyCode = mReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = mPosition
            TLogCollObs.Add(TLog)
            mReturnCode = -1

        End Try

        Return mReturnCode
    End Function

    ''' <summary>
    ''' Shows WINSelectShoppingCart with the carts whose search method equals LastTSearchMethod and
    ''' acts on the choice: it either creates and activates a new cart or activates an existing one.
    ''' It returns -100 when the dialog is not confirmed and 0 when it is confirmed without either
    ''' choice. Otherwise it returns the result of saving or activating.
    ''' </summary>
    Public Function SelectShoppingCartToActivate() As Short
        Dim mPosition As String = "?.?"
        Dim mReturnCode As Short
        Dim mTShoppingCart As TShoppingCartType

        Try
            Dim mSelectShoppingCartReference As New WINSelectShoppingCart
            ' The filtered collection is new, but it holds the same cart objects, so an existing
            ' cart picked in the dialog is one of those in TShoppingCartCollObs.
            mSelectShoppingCartReference.TShoppingCartCollObs = New TShoppingCartCollObsType(TShoppingCartCollObs.Where(Function(s) s.TSearchMethod = LastTSearchMethod).ToList)

            mSelectShoppingCartReference.Owner = Window.GetWindow(WINMain)

            mPosition = "1.1"
            ' Any override cursor, such as a wait cursor, is cleared while the dialog is open so
            ' the user sees a normal pointer, then put back.
            Dim mCursor = Mouse.OverrideCursor
            Mouse.OverrideCursor = Nothing
            mSelectShoppingCartReference.ShowDialog()
            Mouse.OverrideCursor = mCursor

            mPosition = "1.2"
            If mSelectShoppingCartReference.DialogResult Then
                mPosition = "1.3"
                ' A new cart needs a non-empty reference; with an empty one the existing-cart
                ' branch is tried instead.
                If mSelectShoppingCartReference.IsActivateNewShoppingCart AndAlso
                    mSelectShoppingCartReference.ShoppingCartReference.Length > 0 Then
                    mPosition = "1.4"
                    mTShoppingCart = New TShoppingCartType
                    MaxShoppingCartId = MaxShoppingCartId + 1
                    mTShoppingCart.Id = MaxShoppingCartId
                    mTShoppingCart.Reference = mSelectShoppingCartReference.ShoppingCartReference

                    mTShoppingCart.TSearchMethod = LastTSearchMethod
                    mPosition = "1.5"
                    TShoppingCartCollObs.Add(mTShoppingCart)
                    mPosition = "1.6"
                    ' The new cart is saved before activation, and ActivateShoppingCart saves
                    ' again once the IsActive flags change. A failed save skips activation.
                    mReturnCode = XmlTShoppingCartCollObsWrite()

                    If mReturnCode = 0 Then
                        mPosition = "1.7"
                        mReturnCode = ActivateShoppingCart(mTShoppingCart)
                        If mReturnCode = 0 Then
                            mPosition = "1.8"
                        End If
                    End If

                ElseIf mSelectShoppingCartReference.IsActivateExistingShoppingCart AndAlso
                    Not IsNothing(mSelectShoppingCartReference.TShoppingCart) Then
                    mPosition = "2.1"
                    mReturnCode = ActivateShoppingCart(mSelectShoppingCartReference.TShoppingCart)
                    If mReturnCode = 0 Then
                        mPosition = "2.2"
                    End If
                End If

            Else
                mReturnCode = -100
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{F75DDFC2-2A4C-4856-B25E-5057E65CCA62}")
            TLog.FriendlyCode = mReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = mPosition
            TLogCollObs.Add(TLog)
            mReturnCode = -1

        End Try
        Return mReturnCode

    End Function


    ''' <summary>
    ''' Makes the given cart the active one, saves, refreshes prices, queues a stock lookup for its
    ''' priced articles and brings up the view that fits its search method or the current content
    ''' mode. A Nothing cart returns -100 and leaves the active cart unchanged.
    ''' </summary>
    Public Function ActivateShoppingCart(ByVal pTShoppingCart As TShoppingCartType) As Short
        Dim mPosition As String = "?.?"
        Dim mReturnCode As Short
        Dim mGetStockInformationDoWorkEventArgs As GetStockInformationDoWorkEventArgs = Nothing

        Try

            mPosition = "1.0"
            mGetStockInformationDoWorkEventArgs = New GetStockInformationDoWorkEventArgs
            If Not IsNothing(pTShoppingCart) Then
                mPosition = "1.1"
                TShoppingCartActive = pTShoppingCart
                ' Item change notifications of the active cart stay suppressed while this method
                ' works; the Finally block switches them back on.
                TShoppingCartActive.TShoppingCartItemCollObs.SupressNotification = True

                mPosition = "1.2"
                ' Every cart is compared with Equals, so only a cart equal to the new active one
                ' ends with IsActive True and all others with False.
                For Each lTshoppingCart In TShoppingCartCollObs
                    If Not lTshoppingCart.Equals(TShoppingCartActive) Then

                        lTshoppingCart.IsActive = False

                    Else
                        lTshoppingCart.IsActive = True
                    End If

                Next
                mPosition = "1.3"
                ' The flags are saved before pricing. If the save fails, pricing, the stock lookup
                ' and the view switch are all skipped.
                mReturnCode = XmlTShoppingCartCollObsWrite()

                If mReturnCode = 0 Then
                    mPosition = "1.4"

                    mReturnCode = RecalculatePricesOfShoppingCart_V2(False)

                    If mReturnCode = 0 Then

                        For Each mTShoppingCartItem As TShoppingCartItemType In TShoppingCartActive.TShoppingCartItemCollObs
                            ' Each name is collected once, and only when its purchase price is
                            ' above zero. An item A priced 10 with an alternative B priced 0
                            ' queues only A. Alternatives are collected from every item as well.
                            If Not mGetStockInformationDoWorkEventArgs.ArticleNames.Contains(mTShoppingCartItem.TArticle.Name) AndAlso mTShoppingCartItem.TArticle.PurchasePrice > 0 Then
                                mGetStockInformationDoWorkEventArgs.ArticleNames.Add(mTShoppingCartItem.TArticle.Name)
                            End If
                            For Each mAltersItem As TArticleType In mTShoppingCartItem.TArticle.Alters
                                If Not mGetStockInformationDoWorkEventArgs.ArticleNames.Contains(mAltersItem.Name) AndAlso mAltersItem.PurchasePrice > 0 Then
                                    mGetStockInformationDoWorkEventArgs.ArticleNames.Add(mAltersItem.Name)
                                End If
                            Next
                        Next

                        'Get sotck information
                        Task.Run(Sub()
                                     ' The lookup is queued onto the dispatcher from a worker
                                     ' task, so it runs on the dispatcher thread after this method
                                     ' has returned. Its return code is not read.
                                     Dispatcher.BeginInvoke(Sub() GetStockInformation(mGetStockInformationDoWorkEventArgs.ArticleNames))
                                 End Sub)

                    End If

                    ' This runs whenever the save succeeded, even if pricing failed, and the first
                    ' true Case wins. License-plate carts therefore always open the cart view. The
                    ' results of OpenModus and GetInformexBrandsAndModels replace mReturnCode.
                    Select Case True
                        Case TShoppingCartActive.TSearchMethod = DaltaDex.ENUMS.TSearchMethodEnum.LicensePlate
                            mReturnCode = OpenModus(TContentModusEnum.ShoppingCart)

                        Case TcontentModus = TContentModusEnum.YQService
                            mReturnCode = OpenModus(TContentModusEnum.Search)

                        Case TcontentModus = TContentModusEnum.Informex
                            mReturnCode = OpenModus(TContentModusEnum.Search)

                        Case TcontentModus = TContentModusEnum.Search

                            Select Case TShoppingCartActive.TSearchMethod
                                Case TSearchMethodEnum.VIN
                                    SearchVIN = TShoppingCartActive.Vin
                                    WINMain.RadTabControlSearch.SelectedItem = WINMain.RadTabItemVIN

                                Case TSearchMethodEnum.ArticleName
                                    WINMain.RadTabControlSearch.SelectedItem = WINMain.RadTabItemArticleCode

                                Case TSearchMethodEnum.Mmt

                                    ' The brand list is loaded on demand only when it is missing
                                    ' or empty.
                                    If TInformexBrandCollObs Is Nothing OrElse TInformexBrandCollObs.Count = 0 Then
                                        mReturnCode = GetInformexBrandsAndModels()
                                    End If

                                    If mReturnCode = 0 Then
                                        ' Names are compared in upper case. SingleOrDefault gives
                                        ' Nothing when nothing matches and throws when more than
                                        ' one matches, which ends in the -1 path.
                                        SearchTInformexBrand = TInformexBrandCollObs.SingleOrDefault(Function(lItem) lItem.Name.ToUpper = TShoppingCartActive.Brand.ToUpper)

                                        If SearchTInformexBrand IsNot Nothing Then
                                            SearchTInformexModel = SearchTInformexBrand.Models.SingleOrDefault(Function(lItem) lItem.Name.ToUpper = TShoppingCartActive.Model.ToUpper)

                                            If SearchTInformexModel IsNot Nothing Then
                                            End If

                                        End If
                                    End If
                                    ' The model tab is selected even when the brand list failed to
                                    ' load or no brand or model matched.
                                    WINMain.RadTabControlSearch.SelectedItem = WINMain.RadTabItemModel
                            End Select

                        Case Else
                            UpdateStatusBarMessage(My.Resources.Ready, DaltaDex.ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    End Select

                End If

            Else
                mPosition = "2.1"
                mReturnCode = -100
            End If


        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{2F47CA2E-F10C-4091-9615-515000617AEC}")
            TLog.FriendlyCode = mReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = mPosition
            TLogCollObs.Add(TLog)
            mReturnCode = -1

        Finally
            ' Notifications are re-enabled even after an exception. When pTShoppingCart was
            ' Nothing, this acts on the cart that was already active.
            If Not TShoppingCartActive Is Nothing Then
                TShoppingCartActive.TShoppingCartItemCollObs.SupressNotification = False
            End If

        End Try

        Return mReturnCode
    End Function

    ''' <summary>
    ''' Removes the cart from the list, clears TShoppingCartActive when it was the removed cart, and
    ''' saves, returning the save result. No other cart is activated, so deleting the active cart
    ''' leaves none active. A Nothing argument fails at the Equals call and returns -1.
    ''' </summary>
    Public Function DeleteShoppingCart(ByVal pTShoppingCart As TShoppingCartType) As Short
        Dim mPosition As String = "?.?"
        Dim mReturnCode As Short

        Try

            mPosition = "1.0"
            TShoppingCartCollObs.Remove(pTShoppingCart)

            mPosition = "1.2" 'Not active any more
            If pTShoppingCart.Equals(TShoppingCartActive) Then
                mPosition = "2.1"
                TShoppingCartActive = Nothing
                mPosition = "2.2"
            End If

            ' The list is saved whether or not the cart was found in it.
            mReturnCode = XmlTShoppingCartCollObsWrite()
            mPosition = "1.3"


        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType().FullName
            TLog.MethodName = Reflection.MethodBase.GetCurrentMethod().Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{68EEED2C-A9A4-4742-9122-60047B4CB18E}")
            TLog.FriendlyCode = mReturnCode
            TLog.Message = "Exception occurred"
            TLog.Position = mPosition
            TLogCollObs.Add(TLog)
            mReturnCode = -1

        End Try

        Return mReturnCode
    End Function

#End Region

End Class
