' Builds the main RadWindow and routes its button clicks to a PBLMainExt business object. The
' constructor sets up Telerik localization and the thread culture, creates PBLMainExt with a
' reference back to this window, then loads the XAML and makes that object the DataContext. After
' Loaded, startup work is queued on the dispatcher as a separate operation. A single Click handler
' picks the action from the sender's Name and uses the Int16 code each PBLMain call returns (0 for
' success) to choose where keyboard focus goes next. Option Compare Text makes string comparisons,
' including the Select Case on button names, case-insensitive.
Option Compare Text

REM Namespaces
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media
Imports TRF03_PriceComputerWrap
Imports Telerik.Windows.Documents

Imports Telerik.Windows.Documents.Spreadsheet
Imports Telerik.Windows.Documents.Spreadsheet.Model
Imports Telerik.Windows.Zip
Imports Telerik.Windows.Documents.Spreadsheet.FormatProviders
Imports Telerik.Windows.Documents.Spreadsheet.FormatProviders.OpenXml.Xlsx
Imports Telerik.Windows.Controls.GridView

Partial Public Class k
    Inherits Telerik.Windows.Controls.RadWindow

#Region "Properties"

    ''' <summary>
    ''' Created once in Constructor and assigned as DataContext, so XAML bindings and click handlers
    ''' work against the same instance. Assigning a new object to this property later would not
    ''' update DataContext, which would still point at the first instance.
    ''' </summary>
    Public Property PBLMain As PBLMainExt

    ''' <summary>
    ''' WithEvents allows methods of this class to subscribe to the print events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents PrintDocument As New System.Drawing.Printing.PrintDocument

#End Region '"Properties"

    ''' <summary>
    ''' Passes all setup to Constructor and ignores its Int16 result, so the window is created
    ''' whatever code Constructor returns.
    ''' </summary>
    Public Sub New()
        Dim RetGlob As Int16 = Constructor()
    End Sub

    ''' <summary>
    ''' RetGlob starts at 0 and no step changes it, so the function returns 0. ProcedureStep records
    ''' the stage reached, in the same way the other methods here do.
    ''' </summary>
    Private Function Constructor() As Int16

        Dim ProcedureStep As String = "?.?"

        '
        ' Initialisations
        '
        ProcedureStep = "1.0"
        ' Dynamic localization and the resource manager are set before InitializeComponent. This
        ' way the Telerik controls created from the XAML take their strings from the WINMain
        ' resources.
        Telerik.Windows.Controls.LocalizationManager.UseDynamicLocalization = True
        Telerik.Windows.Controls.LocalizationManager.Manager.ResourceManager = ml_resources.WINMain.ResourceManager
        ProcedureStep = "1.1"
        Dim RetGlob As Int16 = 0
        ' Instantiation of Business logic Layer Class
        ' The PBLMain constructor delivers a reference to this form.
        Dim AWINMain As k = Me
        ' PBLMainExt gets the window itself so it can reach its controls. It must exist before the
        ' culture check below, because that check reads SelectedLanguageOnStartUp from it.
        PBLMain = New PBLMainExt(AWINMain)
        ProcedureStep = "1.2"
        '
        ' Link language of application with language of user
        If Not IsNothing(PBLMain.SelectedLanguageOnStartUp) Then
            ProcedureStep = "1.2b"
            ' Both cultures are set before InitializeComponent. CurrentCulture drives formatting
            ' and CurrentUICulture drives resource lookups, so controls created from XAML are
            ' built under the chosen language.
            Thread.CurrentThread.CurrentCulture = PBLMain.SelectedLanguageOnStartUp
            Thread.CurrentThread.CurrentUICulture = PBLMain.SelectedLanguageOnStartUp
            ' WPF bindings format values using the element's Language, not the thread culture. The
            ' IETF tag of the chosen culture (for example "fr-FR") is therefore turned into an
            ' XmlLanguage for this window.
            Me.Language = Markup.XmlLanguage.GetLanguage(Thread.CurrentThread.CurrentCulture.IetfLanguageTag)
        End If
        ProcedureStep = "1.3"
        '
        ' Initialisation of the Window
        '
        InitializeComponent()
        ' Set after InitializeComponent. Every XAML binding path, and the two bindings created
        ' below, resolve against PBLMain through the inherited DataContext.
        DataContext = PBLMain
        ' End Initialisation

        ' Bind the visibility property to the modus boolean property
        Dim binding = New Binding("IsInformexSiteModus")
        ' The button's visibility follows IsInformexSiteModus on PBLMain: true shows the Informex
        ' print button and false hides it.
        binding.Converter = New Telerik.Windows.Controls.BooleanToVisibilityConverter
        BindingOperations.SetBinding(RadButtonPrintInformex, UIElement.VisibilityProperty, binding)
        ' PopupOver gets its own Binding on the same flag, so it appears and disappears together
        ' with the Informex print button.
        Dim bwPriceAvailable = New Binding("IsInformexSiteModus")
        bwPriceAvailable.Converter = New Telerik.Windows.Controls.BooleanToVisibilityConverter
        BindingOperations.SetBinding(PopupOver, UIElement.VisibilityProperty, bwPriceAvailable)

        ProcedureStep = "1.4"
        ' The header is set in code after InitializeComponent, so it replaces any header set in
        ' the XAML.
        Me.Header = Application.ApplicationName

        ProcedureStep = "1.5"

        Return RetGlob

    End Function

    ''' <summary>
    ''' BeginInvoke queues OnLoaded on the UI thread instead of calling it here. The Loaded handler
    ''' returns first, and the startup actions then run as a separate dispatcher operation.
    ''' </summary>
    Private Sub WINMain_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Dispatcher.BeginInvoke(New Action(AddressOf OnLoaded))
    End Sub

    Private Sub OnLoaded()
        Dim ProcedureStep As String = "?.?"

        ProcedureStep = "1.0"
        ' A result of 0 only advances ProcedureStep. A non-zero result is not retried or reported
        ' by this method.
        Dim RetGlob As Int16 = PBLMain.MainWindowLoadedActions()
        If RetGlob = 0 Then
            ProcedureStep = "1.1"
        End If
    End Sub

#Region "Click Events"

    ''' <summary>
    ''' Shared Click handler wired from the XAML. The sender's Name selects the action, so renaming
    ''' a button without updating its Case makes its click do nothing. Senders that are not
    ''' RadButton are ignored. Names with a "2" suffix share a Case with their counterpart and
    ''' differ at most in which text box receives focus.
    ''' </summary>
    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)
        Dim ProcedureStep As String = "?.?"

        ProcedureStep = "1.0"

        ' Holds the status returned by the PBLMain call of the chosen branch. 0 means success, and
        ' in the branches that test it, any other value decides where focus goes to let the user
        ' correct input.
        Dim RetGlob As Int16

        If TypeOf sender Is Telerik.Windows.Controls.RadButton Then

            Dim RadButtonSender As Telerik.Windows.Controls.RadButton = CType(sender, Telerik.Windows.Controls.RadButton)

            ProcedureStep = "1.1"

            Select Case RadButtonSender.Name

                Case "RadButtonPrepareOrder", "RadButtonPrepareOrder2"
                    ProcedureStep = "7.2"
                    ' On success the order reference box gets focus. On failure focus goes back to
                    ' the VIN search box.
                    RetGlob = PBLMain.OpenModus(ENUMS.TContentModusEnum.PrepareOrder)
                    If RetGlob = 0 Then
                        ProcedureStep = "7.3"
                        ' Setting SelectionStart to Text.Length puts the caret after the existing
                        ' text. For example, "ABC" gives position 3, so typing continues the
                        ' reference.
                        TextBoxOrderReference.SelectionStart = TextBoxOrderReference.Text.Length
                        TextBoxOrderReference.Focus()
                    Else
                        RadWatermarkTextBoxVINToSearch.Focus()
                    End If

                Case "RadButtonOrder"
                    ProcedureStep = "8.2"
                    ' CanOrder is cleared before PlaceOrder and set back to True after it returns,
                    ' whether the order succeeded or not.
                    PBLMain.CanOrder = False
                    RetGlob = PBLMain.PlaceOrder()
                    If RetGlob = 0 Then
                        ProcedureStep = "8.3"
                    Else
                        TextBoxOrderReference.Focus()
                        ' A failed order marks the reference box with an orange-red border. This
                        ' handler never resets that brush.
                        TextBoxOrderReference.BorderBrush = Brushes.OrangeRed
                    End If
                    PBLMain.CanOrder = True

                Case "RadButtonHome"
                    ProcedureStep = "9.2"
                    RetGlob = PBLMain.OpenModus(ENUMS.TContentModusEnum.Search)
                    If RetGlob = 0 Then
                        ProcedureStep = "9.3"
                    End If

                Case "RadButtonAddShoppingCart"
                    ProcedureStep = "13.2"
                    ' On success focus moves on to VIN search. On failure it returns to the
                    ' new-cart reference box so the user can correct the reference.
                    RetGlob = PBLMain.CreateShoppingCart()
                    If RetGlob = 0 Then
                        ProcedureStep = "13.2"
                        RadWatermarkTextBoxVINToSearch.Focus()
                    Else
                        ProcedureStep = "13.4"
                        RadWatermarkTextBoxNewShoppingCartReference.Focus()
                    End If

                Case "RadButtonDocuments"
                    ProcedureStep = "15.2"
                    PBLMain.OpenModus(ENUMS.TContentModusEnum.Documents)
                    ProcedureStep = "15.3"

                Case "RadButtonMessages"
                    ProcedureStep = "16.2"
                    PBLMain.OpenModus(ENUMS.TContentModusEnum.Messages)
                    ProcedureStep = "16.3"

                Case "RadButtonShoppingCartDelete"
                    ProcedureStep = "17.2"
                    ' The cart to delete is the button's DataContext, which must be a
                    ' TShoppingCartType or CType throws. Deletion happens only after OK, but the
                    ' cart list is reopened in either case so the user can pick the cart to
                    ' activate.
                    Dim MessageBoxResult As MessageBoxResult = MessageBox.Show(My.Resources.Resources.Are_you_sure_you_want_to_delet, "Delete", MessageBoxButton.OKCancel)
                    If MessageBoxResult = MessageBoxResult.OK Then
                        Dim TShoppingCart As TShoppingCartType = CType(RadButtonSender.DataContext, TShoppingCartType)
                        PBLMain.DeleteShoppingCart(TShoppingCart)
                    End If
                    ' Open the shopping cart combobox for the vendor to choose the right one to activate.
                    RadSplitButtonShoppingCarts.IsOpen = True
                    ProcedureStep = "17.3"

                Case "RadButtonSettings"
                    ProcedureStep = "18.2"
                    PBLMain.ModifySettings()
                    ProcedureStep = "18.3"

                Case "RadButtonEditReference", "RadButtonEditReference2"
                    ProcedureStep = "19.2"
                    ' StartEditReference runs first, and then the edit box matching the pressed
                    ' button's Name receives focus.
                    PBLMain.StartEditReference()
                    ProcedureStep = "19.3"
                    Select Case RadButtonSender.Name
                        Case "RadButtonEditReference"
                            RadWatermarkTextBoxTShoppingCartActiveNewReference.Focus()
                        Case "RadButtonEditReference2"
                            RadWatermarkTextBoxTShoppingCartActiveNewReference2.Focus()
                    End Select

                Case "RadButtonSaveReference", "RadButtonSaveReference2"

                    ProcedureStep = "20.2"
                    ' On success focus returns to VIN search. On failure the edit box for the
                    ' pressed button has its text selected, so typing replaces the rejected
                    ' reference.
                    RetGlob = PBLMain.SaveReference()
                    If RetGlob = 0 Then
                        RadWatermarkTextBoxVINToSearch.Focus()
                    Else
                        Select Case RadButtonSender.Name
                            Case "RadButtonSaveReference"
                                RadWatermarkTextBoxTShoppingCartActiveNewReference.SelectAll()
                                RadWatermarkTextBoxTShoppingCartActiveNewReference.Focus()
                            Case "RadButtonSaveReference2"
                                RadWatermarkTextBoxTShoppingCartActiveNewReference2.SelectAll()
                                RadWatermarkTextBoxTShoppingCartActiveNewReference2.Focus()
                        End Select
                    End If
                    ProcedureStep = "20.3"

                Case "RadButtonCancelReference", "RadButtonCancelReference2"
                    ProcedureStep = "21.2"
                    ' Cancelling the edit needs no status check. Focus always goes back to the VIN
                    ' search box.
                    PBLMain.CancelEditReference()
                    RadWatermarkTextBoxVINToSearch.Focus()
                    ProcedureStep = "21.3"

                Case "RadButtonApplyDocumentFilter"
                    ProcedureStep = "22.1"
                    RetGlob = PBLMain.GetRelDocarCollObs()
                    If RetGlob = 0 Then
                        ProcedureStep = "22.2"
                    End If

                Case "RadButtonApplyMessageFilter"
                    ProcedureStep = "23.0"
                    RetGlob = PBLMain.GetMessages()
                    If RetGlob = 0 Then
                        ProcedureStep = "23.1"
                    End If

                Case "RadButtonPriceLists"
                    ProcedureStep = "24.0"
                    RetGlob = PBLMain.OpenModus(ENUMS.TContentModusEnum.PriceLists)
                    If RetGlob = 0 Then
                        ProcedureStep = "24.1"
                    End If

                Case "RadButtonSearchByVIN"
                    ProcedureStep = "27.0"
                    ' A blank or whitespace-only VIN skips the search and only refocuses the box.
                    ' When the search fails, the VIN tab is selected first so the box that gets
                    ' focus is on screen.
                    If Not String.IsNullOrWhiteSpace(RadWatermarkTextBoxVINToSearch.Text) Then
                        RetGlob = PBLMain.FindArticlesByVIN()
                        If RetGlob = 0 Then
                            ProcedureStep = "27.1"
                        Else
                            RadTabControlSearch.SelectedItem = RadTabItemVIN
                            RadWatermarkTextBoxVINToSearch.SelectAll()
                            RadWatermarkTextBoxVINToSearch.Focus()
                        End If
                    Else
                        RadWatermarkTextBoxVINToSearch.Focus()
                    End If

                Case "RadButtonSearchByModel"
                    ProcedureStep = "28.0"
                    ' The return code tells which selection is missing: -100 focuses the brand
                    ' combo box and -101 the model combo box. Any other non-zero code leaves focus
                    ' where it is.
                    RetGlob = PBLMain.FindArticlesByMmt()
                    If RetGlob = 0 Then
                        ProcedureStep = "28.1"
                    ElseIf RetGlob = -100 Then
                        RadComboBoxBrandMMT.Focus()
                    ElseIf RetGlob = -101 Then
                        RadComboBoxModelMMT.Focus()
                    End If

                Case "RadButtonLastCarSearched"
                    ProcedureStep = "28.0"
                    ' Searches with the car of the cart bound to the pressed button, taken from
                    ' its DataContext.
                    Dim TShoppingCart As TShoppingCartType = CType(RadButtonSender.DataContext, TShoppingCartType)
                    RetGlob = PBLMain.FindArticlesByCarOfShoppingCart(TShoppingCart)
                    If RetGlob = 0 Then
                        ProcedureStep = "28.1"
                    End If

                Case "RadButtonTShoppingCartAddImage"
                    ProcedureStep = "32.0"
                    RetGlob = PBLMain.AddImagesToTshoppingCartActive()

                Case "RadButtonTShoppingCartActiveImageDelete"
                    ProcedureStep = "33.0"
                    ' The button's DataContext is the image's byte array, and it is passed on to
                    ' say which image to remove from the active cart.
                    Dim byteArrayOfImage As Byte() = CType(RadButtonSender.DataContext, Byte())
                    RetGlob = PBLMain.DeleteImageFromTShoppingCartActive(byteArrayOfImage)

                Case "RadButtonBackToShoppingCart"
                    ProcedureStep = "35.0"
                    ' Going back to the cart needs a non-blank order reference. Without one, a
                    ' validation message goes to the status bar, focus returns to the reference
                    ' box, and OpenModus is not called.
                    If Not String.IsNullOrWhiteSpace(TextBoxOrderReference.Text) Then
                        ProcedureStep = "35.1"
                        RetGlob = PBLMain.OpenModus(ENUMS.TContentModusEnum.ShoppingCart)
                        If RetGlob = 0 Then
                            ProcedureStep = "35.2"
                        End If
                    Else
                        ProcedureStep = "35a.0"
                        PBLMain.UpdateStatusBarMessage(My.Resources.Resources.Order_reference_cannot_be_empt, ENUMS.TStatusBarMessageTypeEnum.Validation, 0)
                        TextBoxOrderReference.Focus()
                        ProcedureStep = "35a.1"
                    End If

                Case "RadButtonPriceRequestFileLocation"
                    ProcedureStep = "36.0"
                    RetGlob = PBLMain.SelectPriceRequestFilePath()
                    If RetGlob = 0 Then
                        ProcedureStep = "36.1"
                    End If

                Case "RadButtonDownloadPriceRequestTemplate"
                    ProcedureStep = "38.0"
                    RetGlob = PBLMain.DownloadPriceRequestTemplate()
                    If RetGlob = 0 Then
                        ProcedureStep = "38.1"
                    End If

                Case "RadButtonSendPriceRequest"
                    ProcedureStep = "39.0"
                    RetGlob = PBLMain.SendPriceRequest()
                    If RetGlob = 0 Then
                        ProcedureStep = "39.1"
                    End If

                Case "RadButtonAddPriceRequestToCart"
                    ProcedureStep = "39.0"
                    RetGlob = PBLMain.AddPriceRequestToCart()
                    If RetGlob = 0 Then
                        ProcedureStep = "39.1"
                    End If

                Case "RadButtonAddArticle"
                    ProcedureStep = "39.1"
                    RetGlob = PBLMain.AddArticleBySearchedArticleNumber()
                    If RetGlob = 0 Then
                        ProcedureStep = "39.2"
                    End If

                Case "RadButtonOrderOverview"
                    ProcedureStep = "41.0"
                    RetGlob = PBLMain.OpenModus(ENUMS.TContentModusEnum.OrderOverview)
                    If RetGlob = 0 Then
                        ProcedureStep = "41.1"
                    End If

                Case "RadButtonOrderOverviewRefresh"
                    ProcedureStep = "42.0"
                    RetGlob = PBLMain.RefreshOrderCollObsByDate()
                    If RetGlob = 0 Then
                        ProcedureStep = "42.1"
                    End If

                Case "RadButtonExportShoppingCartPrices", "RadButtonExportShoppingCartPrices2"
                    ProcedureStep = "43.0"
                    RetGlob = PBLMain.ExportShoppingCartPrices()
                    If RetGlob = 0 Then
                        ProcedureStep = "43.1"
                    End If

                Case "RadButtonDownloadPriceList2"
                    ProcedureStep = "44.0"
                    ' The new instance is replaced at once by the button's DataContext, so the
                    ' price list downloaded is the one bound to the pressed button.
                    Dim TPricelistInfoUI2 As TPricelistInfoUI2Type = New TPricelistInfoUI2Type
                    TPricelistInfoUI2 = CType(RadButtonSender.DataContext, TPricelistInfoUI2Type)
                    RetGlob = PBLMain.DownloadPriceList_V3(TPricelistInfoUI2)

                Case "RadButtonEditWACSReference", "RadButtonEditWACSReference2"
                    ProcedureStep = "45.0"
                    ' Works like the reference edit above, for the WACS reference: start the edit,
                    ' then focus the edit box that matches the pressed button.
                    PBLMain.StartEditWACSReference()
                    ProcedureStep = "45.1"
                    Select Case RadButtonSender.Name
                        Case "RadButtonEditWACSReference"
                            RadWatermarkTextBoxTShoppingCartActiveNewWACSReference.Focus()
                        Case "RadButtonEditWACSReference2"
                            RadWatermarkTextBoxTShoppingCartActiveNewWACSReference2.Focus()
                    End Select

                Case "RadButtonSaveWACSReference", "RadButtonSaveWACSReference2"
                    ProcedureStep = "56.0"
                    ' On failure the matching WACS edit box has its text selected and gets focus,
                    ' so the user can retype the value.
                    RetGlob = PBLMain.SaveWACSReference()
                    If RetGlob = 0 Then
                        ProcedureStep = "56.1"
                        RadWatermarkTextBoxVINToSearch.Focus()
                    Else
                        Select Case RadButtonSender.Name
                            Case "RadButtonSaveWACSReference"
                                RadWatermarkTextBoxTShoppingCartActiveNewWACSReference.SelectAll()
                                RadWatermarkTextBoxTShoppingCartActiveNewWACSReference.Focus()
                            Case "RadButtonSaveWACSReference2"
                                RadWatermarkTextBoxTShoppingCartActiveNewWACSReference2.SelectAll()
                                RadWatermarkTextBoxTShoppingCartActiveNewWACSReference2.Focus()
                        End Select
                    End If

                Case "RadButtonCancelWACSReference", "RadButtonCancelWACSReference2"
                    ProcedureStep = "57.0"
                    ' Cancelling the WACS edit always returns focus to VIN search.
                    PBLMain.CancelEditWACSReference()
                    RadWatermarkTextBoxVINToSearch.Focus()
                    ProcedureStep = "57.1"

                Case "RadButtonSearchOrderByWACSReference"
                    ProcedureStep = "58.0"
                    ' These two buttons refresh the order overview, one by WACS reference and one
                    ' by article name. The matching PBLMain methods read their filter values.
                    RetGlob = PBLMain.RefreshOrderCollObsByWACSReference()
                    If RetGlob = 0 Then
                        ProcedureStep = "58.1"
                    End If

                Case "RadButtonSearchOrderByArticleName"
                    ProcedureStep = "59.0"
                    RetGlob = PBLMain.RefreshOrderCollObsByArticleName()
                    If RetGlob = 0 Then
                        ProcedureStep = "59.1"
                    End If

                Case "RadButtonBatteries"
                    ProcedureStep = "60.0"
                    RetGlob = PBLMain.OpenModus(ENUMS.TContentModusEnum.Batteries)
                    If RetGlob = 0 Then
                        ProcedureStep = "60.1"
                    End If

                Case "RadButtonReturnHome"
                    ProcedureStep = "62.0"
                    PBLMain.OpenModus(ENUMS.TContentModusEnum.Search)
                    If RetGlob = 0 Then
                        RadWatermarkTextBoxVINToSearch.Focus()
                        ProcedureStep = "62.1"
                    End If

                Case "RadButtonResetCategory"
                    ProcedureStep = "63.0"
                    ' Setting the selected category, and below the selected unit, to Nothing
                    ' clears that selection on PBLMain. No call result is involved.
                    PBLMain.TRowCategorySelected = Nothing
                    If RetGlob = 0 Then
                        ProcedureStep = "63.1"
                    End If

                Case "RadButtonResetUnit"
                    ProcedureStep = "63.0"
                    PBLMain.TRowUnitSelected = Nothing
                    If RetGlob = 0 Then
                        ProcedureStep = "63.1"
                    End If

                Case "RadButtonAddYQServiceDetailToShoppingCart"
                    ProcedureStep = "64.0"
                    ' The detail row to add is the button's DataContext, cast to
                    ' YQService.TRowType.
                    Dim TRowDetail As YQService.TRowType = CType(RadButtonSender.DataContext, YQService.TRowType)
                    RetGlob = PBLMain.AddYQServiceDetailToShoppingCart(TRowDetail)
                    If RetGlob = 0 Then
                        ProcedureStep = "64.1"
                    End If

                Case "RadButtonLastCarSearchedActiveShoppingCart"
                    ProcedureStep = "65.0"
                    ' Uses the active cart rather than the button's DataContext. e.Handled stops
                    ' this Click from bubbling further up the element tree.
                    RetGlob = PBLMain.FindArticlesByCarOfShoppingCart(PBLMain.TShoppingCartActive)
                    If RetGlob = 0 Then
                        ProcedureStep = "65.1"
                    End If
                    e.Handled = True

                Case "RadButtonPrintInformex"
                    ' The print results are stored in RetGlob but not tested, so the UI state does
                    ' not change after printing.
                    RetGlob = PBLMain.PrintInformex()

                Case "RadButtonPrintYQService"
                    RetGlob = PBLMain.PrintYQService()


            End Select
        End If

    End Sub

#End Region '"Click Events"

End Class
