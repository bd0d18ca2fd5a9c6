' Switches the main window between its content modes and prepares each one. OpenModus clears all
' ten mode flags and then handles the requested mode. Most modes call a matching Initialize method
' first and set their flag and TcontentModus only when it returns 0. Search and Batteries set them
' before initializing, and Informex, YQService and ShoppingCart have no initialization. Every
' method returns an Int16 code: 0 for success, -1 after a caught exception that is logged to
' TLogCollObs, and -100 for a rejected order or unavailable price lists. Option Compare Text makes
' the = and <> string comparisons below case-insensitive.
Option Compare Text

Imports System.Linq
Imports System.Net
Imports System.Management
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Threading
Imports System.Security.Cryptography
Imports System.Security.Permissions


Imports EvdeTec.TYPES
Imports BriteVex.BASE
Imports BriteVex.TYPES
Imports BriteVex.ENUMS
Imports BriteVex.EXT
Imports NorriNix.TYPES
Imports NorriNix.EXT
Imports NorriNix.UI
Imports LyPRP01_TYPES.TYPES
Imports LyPRP01_TYPES.UI
Imports EvraRio.TYPES

Imports NorriNix.BASE
Imports LyCOU_TYPES.UI
Imports LyINF_TYPES.BASE
Imports LyINF_TYPES.TYPES

Imports TRF03_PriceComputerWrap

Imports System.ServiceModel
Imports DaltaDex.TRF03_WMSExternal

Imports EvdeTec.ENUMS
Imports LyTRS_TYPES.TYPES
Imports LyTRF_TYPES.TYPES
Imports LyTRF_TYPES.UI
Imports EvdeTec.UI
Imports EvdeTec
Imports LyODA_TYPES
Imports LyODA_TYPES.UI
Imports LyICA_TYPES
Imports LyICA_TYPES.TYPES
Imports LyTRS_TYPES.ENUMS

Imports Telerik.Windows.Documents.FormatProviders.Pdf
Imports Telerik.Windows.Controls.FixedDocumentViewers.ZoomingDocumentViewer
Imports Telerik.Windows.Documents.FormatProviders.Txt
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Pdf
Imports System.ComponentModel
Imports Telerik.Windows.Controls

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Initialization"

    ''' <summary>
    ''' Returns lFriendlyCode, which starts at 0 as the Int16 default and becomes the code of the
    ''' branch that ran. Callers, including this method's own recursive calls, read 0 as success.
    ''' When a mode fails, all flags stay cleared and TcontentModus keeps its earlier value, unless
    ''' a fallback reopens another mode.
    ''' </summary>
    Public Function OpenModus(ByVal pContentModus As ENUMS.TContentModusEnum) As Int16

        ' A breadcrumb moved forward as steps pass. The catch block stores it in the log, so the
        ' log shows which step threw, without a stack trace. Every method here uses the same
        ' pattern.
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Try
            lPosition = "1.0"

            ' All ten flags are cleared before the branch is chosen. The branch that succeeds sets
            ' exactly one of them again, so two modes never stay flagged at once.
            Me.IsBatteriesModus = False
            Me.IsCreateOrderModus = False
            Me.IsDocumentModus = False
            Me.IsInformexSiteModus = False
            Me.IsMessageModus = False
            Me.IsOrderOverViewModus = False
            Me.IsPriceListModus = False

            Me.IsSearchModus = False
            Me.IsShoppingCartModus = False
            Me.IsYQServiceModus = False


            ' Deze waarde houden we bij voor een Specifieke If-statuct die na deze Select-Case komt.
            ' In die If-staement vernieuwen wij bv de statusbar. 
            ' => Vb Si pContentModus = ShoppingCart, dan moet die bericht niet overschreven worden, want daar komt het zoekresultaat en de uitleg van de bal (Warning, Error, Information) te staan.
            ' => Vb Si pContentModus <> ShoppingCart, dan vernieuwen wij dat bericht.
            Dim lStoredTContentModus = TcontentModus

            lPosition = "1.1"

            ' The Search flag and TcontentModus are set before InitializeSearchModus runs, so
            ' Search stays the active mode even if that call returns -1.
            If pContentModus = ENUMS.TContentModusEnum.Search Then
                lPosition = "1.2"

                Me.IsSearchModus = True
                Me.TcontentModus = pContentModus

                lFriendlyCode = Me.InitializeSearchModus()

                If lFriendlyCode = 0 Then

                    lPosition = "1.3"

                    ' Initialiseren van het scherm
                    If lStoredTContentModus <> ENUMS.TContentModusEnum.Informex AndAlso lStoredTContentModus <> ENUMS.TContentModusEnum.PrepareOrder Then
                        ' The status bar is reset to Ready only when the previous mode was neither
                        ' Informex nor PrepareOrder. This keeps the message those screens left in
                        ' place.
                        Me.UpdateStatusBarMessage(My.Resources.Ready, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                    End If
                    lPosition = "1.4"

                End If

                ' The search tab is chosen from the cart's search method whatever the
                ' initialization returned. Methods other than these three, such as LicensePlate,
                ' leave the tab selection unchanged.
                If Me.TShoppingCartActive IsNot Nothing Then
                    lPosition = "1.5"

                    Select Case Me.TShoppingCartActive.TSearchMethod
                        Case ENUMS.TSearchMethodEnum.ArticleName
                            lPosition = "1.6"
                            WINMain.RadTabItemArticleCode.IsSelected = True
                        Case ENUMS.TSearchMethodEnum.Mmt
                            lPosition = "1.7"
                            WINMain.RadTabItemModel.IsSelected = True
                        Case ENUMS.TSearchMethodEnum.VIN
                            lPosition = "1.8"
                            WINMain.RadTabItemVIN.IsSelected = True
                    End Select

                End If

            ElseIf pContentModus = ENUMS.TContentModusEnum.Informex Then
                lPosition = "2.1"

                ' Informex has no initialization step, so it can never fail here, and it sets
                ' StatusBarMessage directly rather than through UpdateStatusBarMessage.
                Me.IsInformexSiteModus = True
                Me.TcontentModus = pContentModus

                Me.StatusBarMessage = My.Resources.Ready
                lPosition = "2.2"

            ElseIf pContentModus = ENUMS.TContentModusEnum.PrepareOrder Then
                lPosition = "3.1"

                ' Each rejection reopens Search through a recursive call, which clears the flags
                ' again and may write Ready. The validation message is written after that call
                ' returns so it replaces Ready. -100 then marks the order as rejected rather than
                ' as an error.
                If Me.TShoppingCartActive Is Nothing OrElse Me.TShoppingCartActive.TShoppingCartItemCollObs Is Nothing OrElse Me.TShoppingCartActive.TShoppingCartItemCollObs.Count = 0 Then
                    Me.OpenModus(ENUMS.TContentModusEnum.Search)
                    Me.UpdateStatusBarMessage(My.Resources.You_need_an_active_shopping_ca,
                                              ENUMS.TStatusBarMessageTypeEnum.Validation, 5)
                    lFriendlyCode = -100
                End If

                ' This check runs only when the first one passed, so TShoppingCartActive is known
                ' to be set here. A cart with 1001 items is rejected and one with 1000 is
                ' accepted.
                If lFriendlyCode = 0 AndAlso Me.TShoppingCartActive.TShoppingCartItemCollObs.Count > 1000 Then
                    Me.OpenModus(ENUMS.TContentModusEnum.Search)
                    Me.UpdateStatusBarMessage(My.Resources.Orders_can_t_contain_more_than,
                                              ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                    lFriendlyCode = -100
                End If

                Dim lOrderContainsUnavailableArticle As Boolean = False

                If lFriendlyCode = 0 Then
                    ' Computed only while the code is still 0, so an empty or missing cart never
                    ' reaches this Any call. A single unavailable article is enough to reject the
                    ' whole order.
                    lOrderContainsUnavailableArticle = Me.TShoppingCartActive.TShoppingCartItemCollObs.Any(Function(lItem) lItem.TArticle.IsUnavailable)
                End If

                If lOrderContainsUnavailableArticle Then
                    Me.OpenModus(ENUMS.TContentModusEnum.Search)
                    Me.UpdateStatusBarMessage(My.Resources.Order_contains_unavailable_art,
                                              ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                    lFriendlyCode = -100
                End If

                If lFriendlyCode = 0 Then
                    lPosition = "3.2"

                    ' On success the order-reference textbox gets focus. On failure no flag is set
                    ' and TcontentModus keeps the previous mode, while the code from
                    ' InitializeCreateOrderModus is returned.
                    lFriendlyCode = Me.InitializeCreateOrderModus()

                    If lFriendlyCode = 0 Then

                        lPosition = "3.3"
                        Me.IsCreateOrderModus = True
                        Me.TcontentModus = pContentModus

                        WINMain.TextBoxOrderReference.Focus()
                        lPosition = "3.4"

                    End If

                End If

            ElseIf pContentModus = ENUMS.TContentModusEnum.OrderOverview Then
                lPosition = "4.1"

                lFriendlyCode = Me.InitializeOrderOverviewModus()

                If lFriendlyCode = 0 Then
                    lPosition = "4.2"

                    Me.IsOrderOverViewModus = True
                    ' Raises the change notification for CurrentDate so bindings re-read it
                    ' whenever the overview is opened. The Documents and Messages branches do the
                    ' same.
                    Me.NotifyPropertyChanged("CurrentDate")

                    Me.TcontentModus = pContentModus
                    lPosition = "4.3"

                End If


            ElseIf pContentModus = ENUMS.TContentModusEnum.Documents Then
                lPosition = "5.1"

                lFriendlyCode = Me.InitializeDocumentModus()

                If lFriendlyCode = 0 Then
                    lPosition = "5.2"

                    Me.IsDocumentModus = True
                    Me.NotifyPropertyChanged("CurrentDate")

                    Me.TcontentModus = pContentModus
                    lPosition = "5.5"

                End If

            ElseIf pContentModus = ENUMS.TContentModusEnum.Messages Then
                lPosition = "6.1"

                lFriendlyCode = Me.InitializeMessageModus()

                If lFriendlyCode = 0 Then
                    lPosition = "6.2"

                    Me.IsMessageModus = True

                    Me.NotifyPropertyChanged("CurrentDate")

                    Me.TcontentModus = pContentModus
                    Me.StatusBarMessage = My.Resources.Ready
                    lPosition = "6.5"

                End If
            ElseIf pContentModus = ENUMS.TContentModusEnum.PriceLists Then
                lPosition = "7.1"

                ' On a 503 from the price-list service this returns -100 and otherwise -1 on
                ' errors, and the ElseIf below then restores the earlier screen.
                lFriendlyCode = Me.InitializePriceListModus()

                If lFriendlyCode = 0 Then
                    Me.IsPriceListModus = True

                    Me.TcontentModus = pContentModus

                    Me.StatusBarMessage = My.Resources.Ready

                    lPosition = "7.3"
                ElseIf lStoredTContentModus <> ENUMS.TContentModusEnum.PriceLists Then
                    ' On failure the previously shown mode is reopened, unless it was the price
                    ' lists themselves. Its result is ignored and the price-list code, -1 or -100,
                    ' is returned.
                    Me.OpenModus(lStoredTContentModus)
                End If

            ElseIf pContentModus = ENUMS.TContentModusEnum.Batteries Then
                lPosition = "8.1"

                ' Batteries becomes the active mode before the web page source is fetched. A
                ' failed fetch returns -1 but leaves this mode flagged and shown.
                Me.IsBatteriesModus = True

                Me.TcontentModus = pContentModus

                Me.StatusBarMessage = My.Resources.Ready

                lFriendlyCode = Me.InitializeBatteriesModus()
                If lFriendlyCode = 0 Then
                    lPosition = "8.2"
                End If

            ElseIf pContentModus = ENUMS.TContentModusEnum.YQService Then
                lPosition = "9.1"

                ' YQService has no initialization step, so this branch always returns 0.
                Me.IsYQServiceModus = True

                Me.TcontentModus = pContentModus

                Me.StatusBarMessage = My.Resources.Ready
                lPosition = "9.2"


            ElseIf pContentModus = ENUMS.TContentModusEnum.ShoppingCart Then
                lPosition = "10.1"

                Me.IsShoppingCartModus = True

                Me.TcontentModus = pContentModus

                ' The status message depends on the cart's search method: the license-plate method
                ' gets its own informational message, and every other method gets Ready.
                If Me.TShoppingCartActive.TSearchMethod = ENUMS.TSearchMethodEnum.LicensePlate Then
                    Me.UpdateStatusBarMessage(My.Resources.Searching_by_license_plate_is_, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                Else
                    Me.UpdateStatusBarMessage(My.Resources.Ready, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                End If

                lPosition = "10.2"

            Else
                ' Any enum value not handled above lands here. All flags stay cleared,
                ' TcontentModus is unchanged, and -1 is returned with the Failed message.
                lPosition = "25.1"

                lFriendlyCode = -1
                Me.StatusBarMessage = My.Resources.Failed

                lPosition = "25.2"

            End If

        Catch ex As Exception

            ' Initialise Exception TLog
            Me.TLog = New TLogType()
            ' Each catch builds a fresh TLog and fills it from reflection with the assembly name,
            ' runtime type and method name. It records the code and position at the moment of the
            ' throw and appends the entry to TLogCollObs. It then turns the result into -1 rather
            ' than rethrowing.
            Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
            ' Complete TLog Exception
            Me.TLog.Exception = ex
            ' A fixed Guid marks this catch site in the log. InitializeBatteriesModus and
            ' InitializeSearchModus use the same Guid, so only MethodName and Position tell those
            ' two apart.
            Me.TLog.UniqueLocation = Guid.Parse("{444194E6-6EE4-465D-BC3B-C49868D3F80F}")
            Me.TLog.FriendlyCode = lFriendlyCode
            ' Exception occurred.
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lPosition
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1

        End Try

        Return lFriendlyCode

    End Function

    ''' <summary>
    ''' Loads the batteries page source from Thrift03Client for the company's RELUid and the
    ''' selected language name, and stores it in WebPageSourceBatteries. Returns 0 unless the call
    ''' throws.
    ''' </summary>
    Private Function InitializeBatteriesModus() As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Try
            lPosition = "1.0"
            Me.WebPageSourceBatteries = Thrift03Client.WIU00_GetBatteriesWebPageSource_V1(Me.TRELCompa.fldRELUid, Me.SelectedLanguage.Name)
            lPosition = "1.1"

        Catch ex As Exception

            Me.TLog = New TLogType()
            Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = Guid.Parse("{05620B63-9BA0-4DF0-8F56-FDAAAE548113}")
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lPosition
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1

        End Try

        Return lFriendlyCode

    End Function


    ''' <summary>
    ''' Resets the search inputs and result flags, then prefills the search from the active cart
    ''' according to its search method. Without an active cart only the reset happens.
    ''' </summary>
    Private Function InitializeSearchModus() As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Try
            lPosition = "1.0"

            ' Clears the VIN, article code and cart references together with their validation
            ' flags, so no value from an earlier search carries over.
            Me.SearchVIN = String.Empty
            Me.SearchArticleCode = String.Empty

            Me.TShoppingCartToAddReference = String.Empty
            Me.IsNotValidTShoppingCartToAddReference = False

            Me.TShoppingCartToAddWACSReference = String.Empty
            Me.IsNotValidTShoppingCartToAddWACSReference = False

            Me.SearchTInformexModel = Nothing
            Me.IsSuccessfulSearchByArticleName = False
            Me.IsNotSuccessfulSearchByArticleName = False
            Me.IsOnDemandArticle = False
            Me.IsNotOnDemandArticle = False
            Me.HasNoImageToShow = True
            Me.IsNotSuccessfulSearchByArticleName = False
            Me.IsArticlePriceInfoFound = False
            Me.IsNotArticlePriceInfoFound = False
            ' The Is/IsNot pairs are kept as separate properties, and both halves of each pair are
            ' set explicitly. Suggested-article state starts as not suggested.
            Me.IsSuggestedArticle = False
            Me.IsNotSuggestedArticle = True

            Me.HasNoImageToShow = True

            ' Vinnummer ingeven en gewenste infomex Model (Merk/Type/Generatie/Motor)
            If Me.TShoppingCartActive IsNot Nothing Then


                Select Case Me.TShoppingCartActive.TSearchMethod

                    Case ENUMS.TSearchMethodEnum.VIN

                        ' Copies the cart VIN into the search field and places the caret after its
                        ' last character. For a 17-character VIN the caret index becomes 17.
                        Me.SearchVIN = Me.TShoppingCartActive.Vin

                        If WINMain.RadWatermarkTextBoxVINToSearch IsNot Nothing Then
                            WINMain.RadWatermarkTextBoxVINToSearch.CaretIndex = Me.SearchVIN.Length
                            WINMain.RadWatermarkTextBoxVINToSearch.Focus()
                        End If

                    Case ENUMS.TSearchMethodEnum.Mmt

                        ' Brands and models are fetched only when the collection is empty, so
                        ' later calls reuse the cached list. A failed fetch leaves the code
                        ' nonzero and skips the matching.
                        If Me.TInformexBrandCollObs Is Nothing OrElse Me.TInformexBrandCollObs.Count = 0 Then
                            lFriendlyCode = Me.GetInformexBrandsAndModels()
                        End If
                        If lFriendlyCode = 0 Then

                            ' Zoeken naar informexMerk
                            Me.SearchTInformexBrand = TInformexBrandCollObs.SingleOrDefault(Function(lItem) lItem.Name.ToUpper = Me.TShoppingCartActive.Brand.ToUpper)

                            If Me.SearchTInformexBrand IsNot Nothing Then

                                ' Zoeken naar Model
                                Me.SearchTInformexModel = Me.SearchTInformexBrand.Models.SingleOrDefault(Function(lItem) lItem.Name.ToUpper = Me.TShoppingCartActive.Model.ToUpper)

                                ' The search button gets focus only when both the brand and the
                                ' model matched the cart. Otherwise focus is left where it was and
                                ' the result is still 0.
                                If Me.SearchTInformexModel IsNot Nothing Then
                                    ' Zet de focus op de zoekknop
                                    If WINMain.RadButtonSearchByModel IsNot Nothing Then
                                        WINMain.RadButtonSearchByModel.Focus()
                                    End If
                                End If

                            End If

                        End If

                    Case ENUMS.TSearchMethodEnum.ArticleName

                        ' Without a chosen brand the user is sent to the brand combo box first,
                        ' because the article-name search expects a brand.
                        If Me.SearchTBrand Is Nothing Then
                            WINMain.RadComboBoxBrand.Focus()
                        Else
                            WINMain.RadWatermarkTextBoxArticleNameToSearch.Focus()
                        End If

                End Select

            End If

        Catch ex As Exception

            Me.TLog = New TLogType()
            Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = Guid.Parse("{05620B63-9BA0-4DF0-8F56-FDAAAE548113}")
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lPosition
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1

        End Try

        Return lFriendlyCode

    End Function


    ''' <summary>
    ''' Prepares order creation. It seeds TRELRelationInfoCollObs with one entry built from the
    ''' company record TRELCompa, then calls GetChildrenByRelPointer. On success it takes the first
    ''' entry as TRELRelationInfo and lets the active cart set its minimal delivery date.
    ''' </summary>
    Private Function InitializeCreateOrderModus() As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Try
            ' Initializatie van de user
            lPosition = "1.0"


            ' The collection is replaced each time the order mode opens, so entries from an
            ' earlier opening do not pile up.
            Me.TRELRelationInfoCollObs = New TRELRelationInfoCollObsType

            Dim lTRELRelationInfo As New TRELRelationInfoType

            lTRELRelationInfo.AddressLine1 = Me.TRELCompa.fldAddressLine1
            lTRELRelationInfo.AddressLine2 = Me.TRELCompa.fldAddressLine2
            lTRELRelationInfo.AddressLine3 = Me.TRELCompa.fldAddressLine3
            lTRELRelationInfo.CityName = Me.TRELCompa.fldCityName
            lTRELRelationInfo.Comment = Me.TRELCompa.fldComment
            lTRELRelationInfo.CountryIsoCd = Me.TRELCompa.fldCountryIsoCd
            lTRELRelationInfo.CountryName = Me.TRELCompa.CountryName
            lTRELRelationInfo.Description = Me.TRELCompa.fldDescription
            lTRELRelationInfo.ExtraProperty1 = String.Empty
            lTRELRelationInfo.Id = Me.TRELCompa.fldId
            lTRELRelationInfo.Name = Me.TRELCompa.fldName
            ' The pointer fields tie this entry to the company record: table code RELCOMPA,
            ' pointer code CompaId, and the company's own Id.
            lTRELRelationInfo.PointerCd = "CompaId"
            lTRELRelationInfo.PointerId = Me.TRELCompa.fldId
            lTRELRelationInfo.PointerTableCd = "RELCOMPA"
            lTRELRelationInfo.PostalCode = Me.TRELCompa.fldPostalCode
            lTRELRelationInfo.PostBox = Me.TRELCompa.fldPostBox
            lTRELRelationInfo.RelationObject = Nothing
            lTRELRelationInfo.State = Me.TRELCompa.fldState
            lTRELRelationInfo.Status = 0
            lTRELRelationInfo.VatCode = Me.TRELCompa.fldVatNr
            lPosition = "1.1"

            Me.TRELRelationInfoCollObs.Add(lTRELRelationInfo)
            lPosition = "1.2"
            lFriendlyCode = Me.GetChildrenByRelPointer()


            If lFriendlyCode = 0 Then
                lPosition = "2.0"
                ' Takes the first entry of the collection, into which the company entry was added
                ' first.
                Me.TRELRelationInfo = Me.TRELRelationInfoCollObs.Item(0)
                lPosition = "2.1"
            End If

            If lFriendlyCode = 0 Then
                ' Runs only after the relation data loaded successfully. TShoppingCartActive was
                ' checked as non-empty by OpenModus before this method is reached.
                Me.TShoppingCartActive.DefineMinimalDeliveryDate()
            End If


        Catch ex As Exception

            Me.TLog = New TLogType()
            Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = Guid.Parse("{8071454E-5E57-4599-A58A-B0B7EDB73C94}")
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lPosition
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1

        End Try

        Return lFriendlyCode

    End Function

    Private Function InitializeOrderOverviewModus() As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Try
            lPosition = "1.0"

            lPosition = "1.1"

        Catch ex As Exception

            Me.TLog = New TLogType()
            Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = Guid.Parse("{5824D595-B2F7-463E-950B-3CDFA6433661}")
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lPosition
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1

        End Try

        Return lFriendlyCode

    End Function

    Private Function InitializeDocumentModus() As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Try
            lPosition = "1.0"

            ' Document mode needs no data loading here; it only moves keyboard focus to the
            ' document list.
            WINMain.RadListBoxDocuments.Focus()

            lPosition = "1.1"

        Catch ex As Exception

            Me.TLog = New TLogType()
            Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = Guid.Parse("{8BF0EF86-FD4F-465C-B307-1CB67FA3A924}")
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lPosition
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1

        End Try

        Return lFriendlyCode

    End Function


    Private Function InitializeMessageModus() As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Try
            lPosition = "1.0"

            ' Resets the message filters to their defaults: all three message types shown, search
            ' by month set to today's month, and an empty search term. GetMessages then loads the
            ' messages.
            Me.MessageFilterTypeColl.Clear()
            Me.IsMessageFilterTypeProgramInfo = True
            Me.IsMessageFilterTypePriceUpdates = True
            Me.IsMessageFilterTypeOther = True

            Me.IsMessageFilterSearchByMonth = True
            Me.MessageFilterSelectedMonth = Today

            Me.MessageSearchTerm = String.Empty

            lPosition = "1.1"

            lFriendlyCode = Me.GetMessages()

            If lFriendlyCode = 0 Then
                lPosition = "1.2"


                ' Keeps an existing selection. Otherwise it selects the first tile, so with three
                ' tiles and none selected, tile 0 becomes selected, and an empty list selects
                ' nothing.
                If WINMain.RadTileListMessages.Items.Count > 0 AndAlso WINMain.RadTileListMessages.SelectedItem Is Nothing Then
                    lPosition = "1.3"
                    WINMain.RadTileListMessages.SelectedItem = WINMain.RadTileListMessages.Items(0)
                End If

            End If


        Catch ex As Exception

            Me.TLog = New TLogType()
            Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = Guid.Parse("{059DE807-36DD-437A-8328-C5405316CE9C}")
            Me.TLog.FriendlyCode = lFriendlyCode
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = lPosition
            Me.TLogCollObs.Add(Me.TLog)
            lFriendlyCode = -1

        End Try

        Return lFriendlyCode

    End Function

    ''' <summary>
    ''' Builds the price-list overview in stages, each running only while the code is 0. It ensures
    ''' the brands are loaded and reads the downloaded price-list records. It adds an empty record
    ''' for each brand that has none and writes the records back. It then asks each endpoint for the
    ''' latest server versions and merges downloaded and server data per brand into
    ''' TPricelistUICollObs2.
    ''' </summary>
    Private Function InitializePriceListModus() As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16

        Dim lTPricelistInfoUI As TPricelistInfoUIType = Nothing
        Dim lTPricelistInfoUI2 As TPricelistInfoUI2Type = Nothing
        Dim lAdddedPricelistDownloaded As Boolean = False


        Dim lTINVPRLST As TINVPRLSTExt = Nothing
        Dim lTINVPricelist As TINVPricelistType = Nothing


        Try
            lPosition = "1.0"

            ' All six collections are recreated, so opening the mode again starts from empty lists
            ' rather than appending to old results.
            Me.TPricelistUICollObs = New TPriceListUICollObsType

            Me.TPricelistUICollObs2 = New TPriceListUICollObs2Type

            Me.TINVPRLSTCollObsDownloaded = New TINVPRLSTCollObsExt

            Me.TINVPRLSTCollObsServer = New TINVPRLSTCollObsExt

            Me.TINVPricelistCollObsDownloaded = New TINVPricelistCollObsType

            Me.TINVPricelistCollObsServer = New TINVPricelistCollObsType

            Dim lTINVPricelistEndpointCollObs As New TINVPricelistEndpointCollObsType
            Dim lPriceListsSLA As New PriceListsSLA

            ' Load brands
            ' -----------
            If Me.TBrandCollobs Is Nothing OrElse Me.TBrandCollobs.Count = 0 Then
                lPosition = "1.2"

                lFriendlyCode = Me.GetAllBrands()
            End If

            ' Load downloaded TINVPRLSTDownloaded
            ' -----------------------------------
            If lFriendlyCode = 0 Then
                lPosition = "2.0"

                lFriendlyCode = Me.ReadTINVPRLSTDownloaded()

                If lFriendlyCode = 0 Then
                    lPosition = "2.1"

                    ' Makes sure each brand has an entry, keyed by its short code, in both
                    ' downloaded collections. Under Option Compare Text a code "ab" matches an
                    ' existing "AB", so no duplicate entry is added.
                    For Each lTARTTrans As TARTTransExt In Me.TBrandCollobs

                        If Not Me.TINVPRLSTCollObsDownloaded.Any(Function(l) l.fldBrand = lTARTTrans.fldShortCode) Then
                            lPosition = "2.2"

                            lTINVPRLST = New TINVPRLSTExt
                            lTINVPRLST.fldBrand = lTARTTrans.fldShortCode
                            Me.TINVPRLSTCollObsDownloaded.Add(lTINVPRLST)

                            lPosition = "2.3"

                            lAdddedPricelistDownloaded = True
                        End If

                        If Not Me.TINVPricelistCollObsDownloaded.Any(Function(l) l.flxBrand = lTARTTrans.fldShortCode) Then
                            lPosition = "2.2"

                            lTINVPricelist = New TINVPricelistType
                            lTINVPricelist.flxBrand = lTARTTrans.fldShortCode
                            Me.TINVPricelistCollObsDownloaded.Add(lTINVPricelist)

                            lPosition = "2.3"

                            lAdddedPricelistDownloaded = True
                        End If

                    Next


                    ' The downloaded records are written back only when at least one entry was
                    ' added. If nothing changed, no write happens.
                    If lAdddedPricelistDownloaded Then
                        lPosition = "2.4"

                        lFriendlyCode = Me.WriteTINVPRLSTDownloaded()
                    End If

                End If

            End If

            ' Load server TINVPRLSTDownloaded
            ' -------------------------------
            ' We halen de laatste prijslijst versies op per merk -> TINVPricelistType.
            ' Per merk halen we de endpoint info op die voor dat merk beschikbaar is -> TINVPricelistEndpointType.
            If lFriendlyCode = 0 Then
                lPosition = "3.0"

                Dim lTINVBBXDVCollObs As New TINVBBXDVCollObsExt

                ' Fills lTINVPricelistEndpointCollObs with the endpoints available to the
                ' company's RELUid. Each endpoint lists the brands it serves.
                lFriendlyCode = Me.GetPricelistEndpointCollObs(TRELCompa.fldRELUid, lTINVPricelistEndpointCollObs)

            End If


            If lFriendlyCode = 0 Then
                lPosition = "4.0"

                For Each lTINVPricelistEndpoint As TINVPricelistEndpointType In lTINVPricelistEndpointCollObs
                    lPosition = "4.1"

                    ' Each call adds into the shared server collection. -100 counts as a harmless
                    ' result and is reset to 0, while any other nonzero code skips the endpoint
                    ' mapping for that endpoint. Each call overwrites the code, so only the last
                    ' endpoint decides what follows. If A returns -1 and B returns 0 the merge
                    ' runs, but if the last endpoint returns -1 the merge is skipped.
                    lFriendlyCode = lPriceListsSLA.GetLatestPricelistVersion_V1(lTINVPricelistEndpoint, Me.TRELCompa.fldRELUid, Me.TINVPricelistCollObsServer)

                    If lFriendlyCode <> -100 Then
                        If lFriendlyCode <> 0 Then
                            Continue For
                        End If

                        ' Update van endpoint door koppelen van merk met endpoint
                        For Each lTINVPricelistServer As TINVPricelistType In Me.TINVPricelistCollObsServer
                            lPosition = "4.2"

                            ' The whole server collection is walked for each endpoint, including
                            ' entries added by earlier endpoints. A brand served by several
                            ' endpoints ends up with the last matching endpoint.
                            If lTINVPricelistEndpoint.flxBrandCollObs.Contains(lTINVPricelistServer.flxBrand) Then
                                lPosition = "4.3"

                                lTINVPricelistServer.flxEndpoint = lTINVPricelistEndpoint.flxEndpoint
                                lTINVPricelistServer.flxEndpointId = lTINVPricelistEndpoint.flxEndpointId
                            End If
                        Next
                    Else
                        lFriendlyCode = 0
                    End If

                Next

                ' Merk info uit server en client samenvoegen
                ' ------------------------------------------
                If lFriendlyCode = 0 Then
                    lPosition = "5.0"

                    For Each lTARTTrans As TARTTransExt In Me.TBrandCollobs

                        lPosition = "5.1"
                        lTPricelistInfoUI2 = New TPricelistInfoUI2Type
                        lTPricelistInfoUI2.flxTARTTrans = lTARTTrans
                        lTPricelistInfoUI2.flxTINVPricelistDownloaded = Me.TINVPricelistCollObsDownloaded.FirstOrDefault(Function(l) l.flxBrand = lTARTTrans.fldShortCode)
                        lTPricelistInfoUI2.flxTINVPricelistServer = Me.TINVPricelistCollObsServer.FirstOrDefault(Function(l) l.flxBrand = lTARTTrans.fldShortCode)

                        ' A brand is shown only when both a downloaded and a server entry exist.
                        ' Every brand got a downloaded entry above, so in practice the server
                        ' entry decides. A brand with no server version is left out.
                        If lTPricelistInfoUI2.flxTINVPricelistServer IsNot Nothing AndAlso lTPricelistInfoUI2.flxTINVPricelistDownloaded IsNot Nothing Then
                            lPosition = "5.2"

                            Me.TPricelistUICollObs2.Add(lTPricelistInfoUI2)

                        End If

                    Next

                End If

                If lFriendlyCode <> 0 Then

                    ' A nonzero code shows this informational message, and that code is still
                    ' returned. OpenModus then reopens the previous mode.
                    Me.UpdateStatusBarMessage(My.Resources.There_are_no_price_lists_avail, ENUMS.TStatusBarMessageTypeEnum.Info, 3)
                End If


            End If

        Catch ex As Exception

            ' An exception whose message contains 503, the HTTP Service Unavailable status, is
            ' shown to the user instead of being logged. It returns -100 so OpenModus treats it as
            ' unavailability rather than as an error.
            If ex.Message.Contains("503") Then
                MessageBox.Show(My.Resources.Price_lists_are_currently_unav)
                lFriendlyCode = -100
            Else
                Me.TLog = New TLogType()
                Me.TLog.Executable = Assembly.GetExecutingAssembly().GetName().Name
                Me.TLog.ClassName = Me.GetType().FullName
                Me.TLog.MethodName = MethodBase.GetCurrentMethod().Name
                Me.TLog.Exception = ex
                Me.TLog.UniqueLocation = Guid.Parse("{0A98E9B6-9E6C-4766-9E64-60F2C96A89AF}")
                Me.TLog.FriendlyCode = lFriendlyCode
                Me.TLog.Message = "Exception occurred"
                Me.TLog.Position = lPosition
                Me.TLogCollObs.Add(Me.TLog)
                lFriendlyCode = -1
            End If

        End Try

        Return lFriendlyCode

    End Function

#End Region


End Class
