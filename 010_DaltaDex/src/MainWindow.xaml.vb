' Routes events from this window's controls to PBLMain routines and moves keyboard focus along
' data-entry sequences. Each handler checks the sender's type, casts it, and branches on the
' control's Name, so one handler can serve several controls and ignores any control whose name it
' does not list. Most PBLMain calls return a Short; the handlers treat 0 as success and use other
' values to decide where focus goes next. As each handler advances it updates a step marker,
' myMethod, which the two WebView2 handlers with Try blocks copy into a log entry on failure.
' Option Compare Text makes the Select Case matches on control names case-insensitive.
Option Compare Text

Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.GridView
Imports System.Windows.Input
Imports System.Windows

Partial Public Class k
    Inherits Telerik.Windows.Controls.RadWindow

    ''' <summary>
    ''' Only Key.Return triggers any work here. e.Handled is set only when an article search
    ''' succeeds, so every other key, and every failed Return, still reaches the text box normally.
    ''' </summary>
    Private Sub RadWatermarkTextBox_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim s As Telerik.Windows.Controls.RadWatermarkTextBox

        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadWatermarkTextBox Then
            s = DirectCast(sender, Telerik.Windows.Controls.RadWatermarkTextBox)
            myMethod = "1.1"
            Select Case s.Name
                Case "RadWatermarkTextBoxArticleNameToSearch"
                    If e.Key = Key.Return Then
                        ' The search needs both a selected brand and non-blank search text. If
                        ' either is missing, focus moves to the missing input and no search runs.
                        If Not IsNothing(Me.RadComboBoxBrand.SelectedItem) AndAlso
                            Not String.IsNullOrWhiteSpace(Me.RadWatermarkTextBoxArticleNameToSearch.Text) Then
                            myMethod = "1.2"
                            ' Handling of the result: 0 marks the key as handled; -101 sends focus
                            ' to the brand combo; any other value re-selects the search text so
                            ' the user can type over it.
                            result = PBLMain.AddArticleBySearchedArticleNumber()
                            If result = 0 Then
                                myMethod = "1.3"
                                e.Handled = True
                            ElseIf result = -101 Then
                                Me.RadComboBoxBrand.Focus()
                            Else
                                myMethod = "1.4"
                                Me.RadWatermarkTextBoxArticleNameToSearch.Focus()
                                Me.RadWatermarkTextBoxArticleNameToSearch.SelectAll()
                            End If
                        ElseIf String.IsNullOrWhiteSpace(Me.RadWatermarkTextBoxArticleNameToSearch.Text) Then
                            Me.RadWatermarkTextBoxArticleNameToSearch.Focus()
                        ElseIf IsNothing(Me.RadComboBoxBrand.SelectedItem) Then
                            Me.RadComboBoxBrand.Focus()
                        End If
                    End If
                Case "RadWatermarkTextBoxNewShoppingCartReference"
                    If e.Key = Key.Return Then
                        myMethod = "2.1"
                        ' The result is not inspected, so focus stays in the reference box
                        ' whatever CreateShoppingCart returns.
                        result = PBLMain.CreateShoppingCart()
                    End If
                Case "RadWatermarkTextBoxOrderComment"
                    If e.Key = Key.Return Then
                        myMethod = "2.1"
                        ' The comment box is the last stop of the order-entry focus chain. Return
                        ' here hands focus to the order button without submitting anything.
                        Me.RadButtonOrder.Focus()
                    End If
                Case "RadWatermarkTextBoxVINToSearch"
                    If e.Key = Key.Return Then
                        ' A blank VIN on Return does nothing: no call is made and focus stays put.
                        If Not String.IsNullOrWhiteSpace(Me.RadWatermarkTextBoxVINToSearch.Text) Then
                            myMethod = "3.1"
                            ' On 0 the handler leaves the UI as it is. On any other value it
                            ' brings the VIN tab forward and re-selects the VIN so it can be
                            ' corrected.
                            result = PBLMain.FindArticlesByVIN()
                            If result = 0 Then
                                myMethod = "3.2"
                            Else
                                Me.RadTabControlSearch.SelectedItem = Me.RadTabItemVIN
                                Me.RadWatermarkTextBoxVINToSearch.SelectAll()
                                Me.RadWatermarkTextBoxVINToSearch.Focus()
                            End If
                        End If
                    End If

                ' Both reference boxes share one SaveReference call. myMethod is set before the
                ' key test, so it changes on every key press in these boxes, not only on Return.
                Case "RadWatermarkTextBoxTShoppingCartActiveNewReference",
                    "RadWatermarkTextBoxTShoppingCartActiveNewReference2"
                    myMethod = "4.1"
                    If e.Key = Key.Return Then
                        myMethod = "4.2"
                        result = PBLMain.SaveReference()
                        ' On success focus jumps to the article search box. On failure the inner
                        ' Select uses s.Name to return focus to whichever of the two boxes raised
                        ' the key.
                        If result = 0 Then
                            myMethod = "4.3"
                            Me.RadWatermarkTextBoxArticleNameToSearch.Focus()
                        Else
                            Select Case s.Name
                                Case "RadWatermarkTextBoxTShoppingCartActiveNewReference"
                                    Me.RadWatermarkTextBoxTShoppingCartActiveNewReference.SelectAll()
                                    Me.RadWatermarkTextBoxTShoppingCartActiveNewReference.Focus()

                                Case "RadWatermarkTextBoxTShoppingCartActiveNewReference2"
                                    Me.RadWatermarkTextBoxTShoppingCartActiveNewReference2.SelectAll()
                                    Me.RadWatermarkTextBoxTShoppingCartActiveNewReference2.Focus()
                            End Select
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Document and unit list boxes share this handler. The sender's Name chooses whether a
    ''' document is loaded or unit details are listed.
    ''' </summary>
    Private Sub RadListBox_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs)
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim f As Telerik.Windows.Controls.RadListBox
        Dim r As EXT.TRELDOCARExt
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadListBox Then
            myMethod = "1.1"
            f = DirectCast(sender, Telerik.Windows.Controls.RadListBox)
            Select Case f.Name
                Case "RadListBoxDocuments"
                    ' SelectionChanged also fires when the selection is cleared. The null check
                    ' skips that case for the documents list.
                    If Not f.SelectedItem Is Nothing Then
                        myMethod = "1.2"
                        ' Items in the documents list must be EXT.TRELDOCARExt; DirectCast throws
                        ' for any other item type.
                        r = DirectCast(f.SelectedItem, EXT.TRELDOCARExt)
                        myMethod = "1.3"
                        ' The document is fetched only once per entry and kept on it; the viewer
                        ' shows it each time the entry is selected.
                        result = PBLMain.GetRelDocarDocument(r)
                        ' PBLMain.TRELDOCAR is replaced only when the entry holds a document after
                        ' the fetch. If the fetch leaves Document empty, the previously published
                        ' entry stays in place.
                        If Not IsNothing(r.Document) Then
                            myMethod = "1.4"
                            PBLMain.TRELDOCAR = r
                        End If
                    End If
                Case "RadListBoxTRowCollObsUnits"
                    ' Unlike the documents case, there is no null check on the selected item. The
                    ' details are re-listed on every selection change, including a cleared
                    ' selection, and focus then moves to the detail grid.
                    result = PBLMain.ListDetailCollObsByUnit()
                    Me.RadGridViewTRowCollObsDetails.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only RadioButtonActivateShoppingCart is acted on. Its DataContext names the cart to
    ''' activate.
    ''' </summary>
    Private Sub RadioButton_Checked(sender As Object, e As System.Windows.RoutedEventArgs)
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim r As System.Windows.Controls.RadioButton
        Dim t As TShoppingCartType
        myMethod = "1.0"
        If TypeOf sender Is System.Windows.Controls.RadioButton Then
            myMethod = "1.1"
            r = DirectCast(sender, System.Windows.Controls.RadioButton)
            Select Case r.Name
                Case "RadioButtonActivateShoppingCart"
                    myMethod = "1.2"
                    ' The radio button's DataContext must be a TShoppingCartType; DirectCast
                    ' throws for anything else.
                    t = DirectCast(r.DataContext, TShoppingCartType)
                    ' The second cart grid stays collapsed for the whole activation call and is
                    ' made visible again whatever ActivateShoppingCart returns.
                    Me.UCRadGridViewShoppingCartItems2.Visibility = Visibility.Collapsed
                    PBLMainExt.DoEvents()

                    result = PBLMain.ActivateShoppingCart(t)

                    Me.UCRadGridViewShoppingCartItems2.Visibility = Visibility.Visible

                    ' Only a successful activation closes the shopping-cart split button and marks
                    ' the Checked event handled. After a failure the drop-down stays open.
                    If result = 0 Then
                        myMethod = "1.3"
                        Me.RadSplitButtonShoppingCarts.IsOpen = False
                        e.Handled = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Return in the order reference box starts the order-entry focus chain: reference, preferred
    ''' date, delivery address combo, comment box, order button.
    ''' </summary>
    Private Sub TextBox_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        Dim myMethod As String = "?.?"
        Dim t As System.Windows.Controls.TextBox
        myMethod = "1.0"
        If TypeOf sender Is System.Windows.Controls.TextBox Then
            t = DirectCast(sender, System.Windows.Controls.TextBox)
            myMethod = "1.1"
            Select Case t.Name
                Case "TextBoxOrderReference"
                    myMethod = "2.1"
                    If e.Key = Key.Return Then
                        myMethod = "2.2"
                        Me.RadDatePickerOrderPrefDate.Focus()
                    End If
                Case "TextBoxCurrentPage"
                    myMethod = "3.1"
                    If e.Key = Key.Return Then
                        myMethod = "3.2"
                        ' A TextBox Text binding updates its source on LostFocus by default.
                        ' Pushing it here applies the typed page number on Return without leaving
                        ' the box.
                        t.GetBindingExpression(System.Windows.Controls.TextBox.TextProperty).UpdateSource()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Checking and unchecking the renletor box both reprice the active cart.
    ''' </summary>
    Private Sub CheckBox_Checked(sender As Object, e As System.Windows.RoutedEventArgs)
        Dim result As Short
        Dim r As System.Windows.Controls.CheckBox
        If TypeOf sender Is System.Windows.Controls.CheckBox Then
            r = DirectCast(sender, System.Windows.Controls.CheckBox)
            Select Case r.Name
                Case "CheckBoxIsRenleTorOrder"
                    ' The same call with the same False argument runs on both check and uncheck,
                    ' so toggling the box either way reprices the cart.
                    result = PBLMain.RecalculatePricesOfShoppingCart_V2(False)
            End Select
        End If
    End Sub

    Private Sub Checkbox_Unchecked(sender As Object, e As System.Windows.RoutedEventArgs)
        Dim result As Short
        Dim r As System.Windows.Controls.CheckBox
        If TypeOf sender Is System.Windows.Controls.CheckBox Then
            r = DirectCast(sender, System.Windows.Controls.CheckBox)
            ' Unlike the Checked handler, this one reprices only when the check box has a
            ' DataContext.
            If Not IsNothing(r.DataContext) Then
                Select Case r.Name
                    Case "CheckBoxIsRenleTorOrder"
                        result = PBLMain.RecalculatePricesOfShoppingCart_V2(False)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return in the preferred-date picker moves focus to the delivery address combo.
    ''' PreviewKeyDown lets Return through unhandled, so that key also arrives here.
    ''' </summary>
    Private Sub RadDatePicker_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        Dim myMethod As String = "?.?"
        Dim r As Telerik.Windows.Controls.RadDatePicker
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadDatePicker Then
            r = DirectCast(sender, Telerik.Windows.Controls.RadDatePicker)
            myMethod = "1.1"
            Select Case r.Name
                Case "RadDatePickerOrderPrefDate"
                    myMethod = "1.2"
                    If e.Key = Key.Return Then
                        myMethod = "1.3"
                        Me.RadComboBoxDeliveryAddress.Focus()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Releasing the mouse over the message month picker turns on month filtering. The flag is
    ''' written only while it is false, so an already-true flag is left untouched.
    ''' </summary>
    Private Sub RadDatePicker_MouseLeftButtonUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        Dim myMethod As String = "?.?"
        Dim r As Telerik.Windows.Controls.RadDatePicker
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadDatePicker Then
            r = DirectCast(sender, Telerik.Windows.Controls.RadDatePicker)
            myMethod = "1.1"
            Select Case r.Name
                Case "RadDatePickerMessageMonth"
                    If Not PBLMain.IsMessageFilterSearchByMonth Then
                        PBLMain.IsMessageFilterSearchByMonth = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The preview runs before the pickers' own key handling. Every key except Return is marked
    ''' handled here, so these pickers take no typed keystrokes.
    ''' </summary>
    Private Sub RadDatePicker_PreviewKeyDown(sender As Object, e As KeyEventArgs)
        Dim myMethod As String = "?.?"
        Dim o As Telerik.Windows.Controls.RadDatePicker
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadDatePicker Then
            o = DirectCast(sender, Telerik.Windows.Controls.RadDatePicker)
            myMethod = "1.1"
            Select Case o.Name
                ' For these two pickers Return moves focus to the delivery address combo. This
                ' happens for the documents month picker as well as for the order date picker.
                Case "RadDatePickerOrderPrefDate", "RadDatePickerDocumentsMonth"
                    If e.Key <> Key.Return Then
                        myMethod = "1.2"
                        e.Handled = True
                    Else
                        Me.RadComboBoxDeliveryAddress.Focus()
                    End If

                ' For the message month picker, Return switches message filtering to month mode
                ' instead of moving focus.
                Case "RadDatePickerMessageMonth"
                    If e.Key <> Key.Return Then
                        myMethod = "1.2"
                        e.Handled = True
                    Else
                        If Not PBLMain.IsMessageFilterSearchByMonth Then
                            PBLMain.IsMessageFilterSearchByMonth = True
                        End If
                    End If
                    myMethod = "2.1"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This is the tunnelling press, which reaches the window before the picker handles the click.
    ''' Month mode is therefore set as soon as the picker is pressed, as well as on mouse-up.
    ''' </summary>
    Private Sub RadDatePicker_PreviewMouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        Dim myMethod As String = "?.?"
        Dim r As Telerik.Windows.Controls.RadDatePicker
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadDatePicker Then
            r = DirectCast(sender, Telerik.Windows.Controls.RadDatePicker)
            myMethod = "1.1"
            Select Case r.Name
                Case "RadDatePickerMessageMonth"
                    If Not PBLMain.IsMessageFilterSearchByMonth Then
                        PBLMain.IsMessageFilterSearchByMonth = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Pressing the message search-term box switches message filtering to name mode, again writing
    ''' the flag only when it is false.
    ''' </summary>
    Private Sub RadWatermarkTextBox_PreviewMouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        Dim myMethod As String = "?.?"
        Dim t As Telerik.Windows.Controls.RadWatermarkTextBox
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadWatermarkTextBox Then
            t = DirectCast(sender, Telerik.Windows.Controls.RadWatermarkTextBox)
            myMethod = "1.1"
            Select Case t.Name
                Case "RadWatermarkTextBoxSearchTermMessage"
                    If Not PBLMain.IsMessageFilterSearchByName Then
                        PBLMain.IsMessageFilterSearchByName = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' After a drop-down closes with a selection, focus advances to the next input. Closing a
    ''' drop-down with nothing selected leaves focus where it is.
    ''' </summary>
    Private Sub RadComboBox_DropDownClosed(sender As Object, e As EventArgs)
        Dim myMethod As String = "?.?"
        Dim r As Telerik.Windows.Controls.RadComboBox
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadComboBox Then
            r = DirectCast(sender, Telerik.Windows.Controls.RadComboBox)
            myMethod = "1.1"
            Select Case r.Name
                Case "RadComboBoxBrand"
                    If Not r.SelectedItem Is Nothing Then
                        Me.RadWatermarkTextBoxArticleNameToSearch.SelectAll()
                        Me.RadWatermarkTextBoxArticleNameToSearch.Focus()
                    End If
                Case "RadComboBoxDeliveryAddress"
                    If Not r.SelectedItem Is Nothing Then
                        Me.RadWatermarkTextBoxOrderComment.Focus()
                    End If
                ' The two MMT combos form a chain: brand, then model, then the search-by-model
                ' button.
                Case "RadComboBoxBrandMMT"
                    If Not r.SelectedItem Is Nothing Then
                        Me.RadComboBoxModelMMT.Focus()
                    End If
                Case "RadComboBoxModelMMT"
                    If Not r.SelectedItem Is Nothing Then
                        Me.RadButtonSearchByModel.Focus()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Pressing the model combo while it has no items redirects the user to the brand combo. That
    ''' happens, for example, when no brand has been chosen yet.
    ''' </summary>
    Private Sub RadComboBox_PreviewMouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        Dim myMethod As String = "?.?"
        Dim c As Telerik.Windows.Controls.RadComboBox
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadComboBox Then
            c = DirectCast(sender, Telerik.Windows.Controls.RadComboBox)
            myMethod = "1.1"
            Select Case c.Name
                Case "RadComboBoxModelMMT"
                    ' The model drop-down is kept shut, the brand drop-down is opened, and the
                    ' press is marked handled so the model combo does not react to it.
                    If IsNothing(c.Items) Or c.Items.Count = 0 Then
                        Me.RadComboBoxModelMMT.IsDropDownOpen = False
                        Me.RadComboBoxBrandMMT.Focus()
                        Me.RadComboBoxBrandMMT.IsDropDownOpen = True
                        e.Handled = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The three cart grids share this handler through the Handles clause.
    ''' PBLMain.TShoppingCartActive must be set, because its minimal delivery date is recomputed
    ''' after every swap whatever SwapWithAlternative returns.
    ''' </summary>
    Private Sub UCRadGridViewShoppingCartItems_SwapWithAlternative(sender As Object, ByRef e As TSwapWithAlternativeEventArgs) Handles UCRadGridViewShoppingCartItems.SwapWithAlternative, UCRadGridViewShoppingCartItems2.SwapWithAlternative, UCRadGridViewShoppingCartItemsOrderOverview.SwapWithAlternative
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim u As UCRadGridViewShoppingCartItems = Nothing
        myMethod = "1.0"
        If TypeOf sender Is UCRadGridViewShoppingCartItems Then
            u = DirectCast(sender, UCRadGridViewShoppingCartItems)
            myMethod = "1.1"

            myMethod = "29.0"
            result = PBLMain.SwapWithAlternative(e.TArticle, e.TShoppingCartItem)

            myMethod = "29.1"
            PBLMain.TShoppingCartActive.DefineMinimalDeliveryDate()
        End If
    End Sub

    ''' <summary>
    ''' The name filter lists the same three grids as the Handles clause. Every delete is therefore
    ''' followed by a delivery-date recomputation on the active cart.
    ''' </summary>
    Private Sub UCRadGridViewShoppingCartItems_DeleteShoppingCartItem(sender As Object, ByRef e As TShoppingCartItemCollObsDeleteEventArgs) Handles UCRadGridViewShoppingCartItems.ShoppingCartItemCollObsDelete, UCRadGridViewShoppingCartItems2.ShoppingCartItemCollObsDelete, UCRadGridViewShoppingCartItemsOrderOverview.ShoppingCartItemCollObsDelete
        Dim myMethod As String = "?.?"
        Dim result As Short
        myMethod = "1.0"
        If TypeOf sender Is UCRadGridViewShoppingCartItems Then
            Dim r As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
            myMethod = "1.1"
            Select Case r.Name
                Case "UCRadGridViewShoppingCartItems", "UCRadGridViewShoppingCartItems2", "UCRadGridViewShoppingCartItemsOrderOverview"
                    myMethod = "29.0"
                    result = PBLMain.DeleteItemCollObsFromTShoppingCartActive(e.TShoppingCartItemCollObs)
                    myMethod = "29.1"
                    PBLMain.TShoppingCartActive.DefineMinimalDeliveryDate()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A request from any of the three cart grids fetches the image of the article carried in the
    ''' event arguments.
    ''' </summary>
    Private Sub UCRadGridViewShoppingCartItems_ShowImageOfArticle(sender As Object, ByRef e As TArticleEventArgs) Handles UCRadGridViewShoppingCartItems.ShowImageOfArticle, UCRadGridViewShoppingCartItems2.ShowImageOfArticle, UCRadGridViewShoppingCartItemsOrderOverview.ShowImageOfArticle
        Dim myMethod As String = "?.?"
        Dim result As Short
        myMethod = "1.0"
        If TypeOf sender Is UCRadGridViewShoppingCartItems Then
            Dim r As UCRadGridViewShoppingCartItems = DirectCast(sender, UCRadGridViewShoppingCartItems)
            myMethod = "1.1"
            Select Case r.Name
                Case "UCRadGridViewShoppingCartItems", "UCRadGridViewShoppingCartItems2", "UCRadGridViewShoppingCartItemsOrderOverview"
                    myMethod = "1.2"
                    result = PBLMain.GetImageOfSelectedArticle(e.TArticle)
                    myMethod = "1.3"
            End Select
        End If
    End Sub
    ''' <summary>
    ''' All three grids raise this event, but only UCRadGridViewShoppingCartItems is matched below.
    ''' Quantity changes from the second grid and from the order overview grid reach no PBLMain call
    ''' here.
    ''' </summary>
    Private Sub UCRadGridViewShoppingCartItems_ShoppingCartItemQuantityChanged(sender As Object,
                                                                            ByRef e As TShoppingCartItemQuantityChangedEventArgs) Handles UCRadGridViewShoppingCartItems.ShoppingCartItemQuantityChanged, UCRadGridViewShoppingCartItems2.ShoppingCartItemQuantityChanged, UCRadGridViewShoppingCartItemsOrderOverview.ShoppingCartItemQuantityChanged

        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim u As UCRadGridViewShoppingCartItems
        myMethod = "1.0"
        If TypeOf sender Is UCRadGridViewShoppingCartItems Then
            u = DirectCast(sender, UCRadGridViewShoppingCartItems)
            myMethod = "1.1"
            Select Case u.Name
                Case "UCRadGridViewShoppingCartItems"
                    myMethod = "1.2"
                    ' Both the old and the new quantity from the grid are passed on. A success
                    ' result leads to no further UI step.
                    result = PBLMain.TShoppingCartActiveItemQuantityChanged(e.OldQuantity, e.NewQuantity)

                    If result = 0 Then
                        myMethod = "1.3"

                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only the image named ImageGuide reacts to a click.
    ''' </summary>
    Private Sub Image_MouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim z As System.Windows.Controls.Image
        myMethod = "1.0"
        If TypeOf sender Is System.Windows.Controls.Image Then
            z = DirectCast(sender, System.Windows.Controls.Image)
            myMethod = "1.1"
            Select Case z.Name
                Case "ImageGuide"
                    myMethod = "1.2"
                    result = PBLMain.OpenGuide()
                    myMethod = "1.3"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Brand lists load lazily, on the first opening of a drop-down while the shared collection is
    ''' Nothing or empty. Later openings reuse what is loaded.
    ''' </summary>
    Private Sub RadComboBox_DropDownOpened(sender As Object, e As EventArgs)
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim f As Telerik.Windows.Controls.RadComboBox
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadComboBox Then
            f = DirectCast(sender, Telerik.Windows.Controls.RadComboBox)
            myMethod = "1.1"
            Select Case f.Name
                Case "RadComboBoxBrandMMT"
                    myMethod = "1.2"
                    If PBLMain.TInformexBrandCollObs Is Nothing OrElse
                        PBLMain.TInformexBrandCollObs.Count = 0 Then
                        result = PBLMain.GetInformexBrandsAndModels()

                    End If

                ' Both combos read PBLMain.TBrandCollobs. Opening the order filter brand combo
                ' first therefore also fills the search brand combo, and GetAllBrands runs only
                ' once while the list stays non-empty.
                Case "RadComboBoxBrand", "RadComboBoxOrderFilterBrand"
                    If PBLMain.TBrandCollobs Is Nothing OrElse
                        PBLMain.TBrandCollobs.Count = 0 Then
                        myMethod = "2.1"
                        result = PBLMain.GetAllBrands()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Every change to the selected cells of the order overview grid calls
    ''' GetCompleteOrderAndDetailInformation, including changes within a row that is already
    ''' selected.
    ''' </summary>
    Private Sub RadGridView_SelectedCellsChanged(sender As Object, e As GridViewSelectedCellsChangedEventArgs)
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim r As Telerik.Windows.Controls.RadGridView
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadGridView Then
            r = DirectCast(sender, Telerik.Windows.Controls.RadGridView)
            myMethod = "1.1"
            Select Case r.Name
                Case "RadGridViewOrderOverview"
                    myMethod = "1.2"
                    result = PBLMain.GetCompleteOrderAndDetailInformation()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A description change in any of the three cart grids calls XmlTShoppingCartCollObsWrite. The
    ''' sender is only type-checked, not matched by name.
    ''' </summary>
    Private Sub UCRadGridViewShoppingCartItems_ShoppingCartDescriptionChanged(sender As Object) Handles UCRadGridViewShoppingCartItems.ShoppingCartDescriptionChanged, UCRadGridViewShoppingCartItems2.ShoppingCartDescriptionChanged, UCRadGridViewShoppingCartItemsOrderOverview.ShoppingCartDescriptionChanged
        Dim myMethod As String = "?.?"
        Dim result As Short
        If TypeOf sender Is UCRadGridViewShoppingCartItems Then
            result = PBLMain.XmlTShoppingCartCollObsWrite
        End If
    End Sub

    ''' <summary>
    ''' Navigations in the battery browser that carry an sku parameter are turned into add-to-cart
    ''' calls instead of page loads. Other URIs load normally.
    ''' </summary>
    Private Sub WebView2_NavigationStarting(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationStartingEventArgs)
        Dim myMethod = "?.?"
        Dim p As String = String.Empty
        Dim q As Text.RegularExpressions.Regex
        Dim regExpMatch As Text.RegularExpressions.Match
        Dim matchedValue As String = String.Empty
        Dim result As Short
        Dim z As Microsoft.Web.WebView2.Wpf.WebView2
        If TypeOf sender Is Microsoft.Web.WebView2.Wpf.WebView2 Then
            z = DirectCast(sender, Microsoft.Web.WebView2.Wpf.WebView2)
            myMethod = "1.1"
            Select Case z.Name
                Case "WebView2Batteries"
                    ' A navigation that is already cancelled is left alone.
                    If Not e.Cancel Then
                        'take the article number behind "sku="
                        p = "^.*?sku=(.*$)"

                        ' The lazy .*? stops at the first "sku=", and the group takes everything
                        ' after it to the end of the URI. For example, a URI ending
                        ' "?sku=AB12&lang=x" yields "AB12&lang=x". Regex matching stays
                        ' case-sensitive, because Option Compare Text does not apply to it.
                        q = New Text.RegularExpressions.Regex(p)
                        regExpMatch = q.Match(e.Uri)

                        If regExpMatch.Success Then
                            matchedValue = regExpMatch.Groups(1).Value
                        End If

                        'function to add this article to our shoppingcart
                        If Not matchedValue.Equals(String.Empty) Then
                            ' Cancelling happens only when a non-empty value was captured. A URI
                            ' ending in a bare "sku=" captures an empty group and loads normally.
                            e.Cancel = True
                            result = PBLMain.AddYuasaArticleToShoppingCart(matchedValue)
                        End If
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' WebView2 reads CreationProperties only when its core is created. This handler therefore sets
    ''' them at control initialization, pointing the browser's user data folder at a subfolder of
    ''' the roaming ApplicationData folder named by Application.ApplicationName.
    ''' </summary>
    Private Sub WebView2_Initialized(sender As Object, e As EventArgs)
        Dim result As Short
        Dim w2 As Microsoft.Web.WebView2.Wpf.WebView2 = New Microsoft.Web.WebView2.Wpf.WebView2
        Dim myMethod As String = "?.?"
        Try
            myMethod = "1.0"
            If TypeOf sender Is Microsoft.Web.WebView2.Wpf.WebView2 Then
                w2 = DirectCast(sender, Microsoft.Web.WebView2.Wpf.WebView2)
                myMethod = "1.1"
                w2.CreationProperties = New Microsoft.Web.WebView2.Wpf.CoreWebView2CreationProperties
                myMethod = "1.2"
                w2.CreationProperties.UserDataFolder = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName)
                myMethod = "1.3"
            End If
        Catch ex As Exception
            ' Errors become a new TLogType held in the shared PBLMain.TLog and appended to
            ' TLogCollObs. Position keeps the last marker reached; for example, a failure while
            ' combining the folder path logs "1.2".
            PBLMain.TLog = New TLogType
            PBLMain.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            PBLMain.TLog.ClassName = Me.GetType().FullName
            PBLMain.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            PBLMain.TLog.Exception = ex
            ' This fixed Guid tags log entries from this exact catch block.
            PBLMain.TLog.UniqueLocation = New System.Guid("{DB069510-270B-4822-A981-8EEC275DA49D}")
            PBLMain.TLog.FriendlyCode = 0
            PBLMain.TLog.Message = "Exception occurred"
            PBLMain.TLog.Position = myMethod

            PBLMain.TLogCollObs.Add(PBLMain.TLog)
        Finally
            ' The Finally block clears any override cursor on every exit, whether or not an
            ' exception was caught.
            System.Windows.Input.Mouse.OverrideCursor = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' A click on the shopping-cart split button is ignored while the mouse is over
    ''' RadButtonLastCarSearchedActiveShoppingCart.
    ''' </summary>
    Private Sub RadSplitButton_Click(sender As Object, e As RoutedEventArgs)
        Dim myMethod As String = "?.?"
        Dim result As Short
        Dim r As Telerik.Windows.Controls.RadSplitButton
        Dim myTRow As YQService.TRowType = Nothing
        myMethod = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadSplitButton Then
            r = DirectCast(sender, Telerik.Windows.Controls.RadSplitButton)
            myMethod = "1.1"
            Select Case r.Name
                Case "RadSplitButtonShoppingCarts"
                    myMethod = "2.0"
                    If Me.RadButtonLastCarSearchedActiveShoppingCart.IsMouseOver = False Then
                        ' With an active cart the content switches to shopping-cart mode.
                        If PBLMain.TShoppingCartActive IsNot Nothing Then

                            PBLMain.OpenModus(ENUMS.TContentModusEnum.ShoppingCart)

                            If result = 0 Then
                                myMethod = "2.1"
                            End If
                        Else
                            ' Without an active cart the drop-down is opened and the new-cart
                            ' reference box focused. Return there then calls CreateShoppingCart
                            ' through RadWatermarkTextBox_KeyDown.
                            Me.RadSplitButtonShoppingCarts.IsOpen = True
                            Me.RadWatermarkTextBoxNewShoppingCartReference.Focus()

                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' CoreWebView2 exists only once initialization completes, so its settings are applied here
    ''' rather than in the Initialized handler.
    ''' </summary>
    Private Sub WebView2_CoreWebView2InitializationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2InitializationCompletedEventArgs)
        Dim w2 As Microsoft.Web.WebView2.Wpf.WebView2 = Nothing
        Dim myMethod As String = "?.?"
        Try
            myMethod = "1.0"
            If TypeOf sender Is Microsoft.Web.WebView2.Wpf.WebView2 Then
                w2 = DirectCast(sender, Microsoft.Web.WebView2.Wpf.WebView2)
                myMethod = "1.1"
                ' Turning off the default context menus and the browser accelerator keys removes
                ' the built-in right-click menu and browser keyboard shortcuts from every WebView2
                ' routed here.
                w2.CoreWebView2.Settings.AreDefaultContextMenusEnabled = False
                w2.CoreWebView2.Settings.AreBrowserAcceleratorKeysEnabled = False 'in production to guarantee compliance
                myMethod = "1.3"

                'printerSettings
                Dim printSettings As Microsoft.Web.WebView2.Core.CoreWebView2PrintSettings = w2.CoreWebView2.Environment.CreatePrintSettings
                printSettings.ShouldPrintHeaderAndFooter = False
                printSettings.Orientation = Microsoft.Web.WebView2.Core.CoreWebView2PrintOrientation.Landscape 'seems Portrait per default
            End If
        Catch ex As Exception
            ' This logging mirrors the Initialized handler, except that it sets no UniqueLocation
            ' and has no Finally block resetting the cursor.
            PBLMain.TLog = New TLogType
            PBLMain.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            PBLMain.TLog.ClassName = Me.GetType().FullName
            PBLMain.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            PBLMain.TLog.Exception = ex
            PBLMain.TLog.FriendlyCode = 0
            PBLMain.TLog.Message = "Exception occurred"
            PBLMain.TLog.Position = myMethod

            PBLMain.TLogCollObs.Add(PBLMain.TLog)
        End Try
    End Sub
End Class
