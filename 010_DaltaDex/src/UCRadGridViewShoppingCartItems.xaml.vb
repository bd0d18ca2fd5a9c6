' Shows shopping cart items in a Telerik grid inside a WPF user control, turns user actions on
' rows into events for the hosting code, and shows an article image in a floating panel. Button
' clicks, quantity changes, row deletions and cell edits go to handlers that fill event-argument
' objects and raise the matching public event. An image comes either from the article's own URL or
' from a web image search shown in an embedded WebView2 browser. The clicked button's position,
' kept in ImagePoint, and the size-change handler of the image grid place that panel beside the
' button and keep it above the footer. The grid can also be exported to an .xlsx file, with two
' columns hidden and price and discount cells reduced to plain numbers.
Option Compare Text

Imports LorneRel
Imports System.Windows.Threading
Imports System.IO
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.Wpf
Imports System.Windows
Imports System.Windows.Input
Imports Telerik.Windows.Controls.GridView
Imports System.Windows.Controls
Imports Telerik.Windows.Controls

Partial Public Class UCRadGridViewShoppingCartItems
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Each event passes its argument ByRef, so a handler can replace the argument object as well
    ''' as change its fields.
    ''' </summary>
    Public Event SwapWithAlternative(sender As Object, ByRef e As TSwapWithAlternativeEventArgs)
    Public Event ShoppingCartItemCollObsDelete(sender As Object, ByRef e As TShoppingCartItemCollObsDeleteEventArgs)
    Public Event ShowImageOfArticle(sender As Object, ByRef e As TArticleEventArgs)
    Public Event ShoppingCartItemQuantityChanged(sender As Object, ByRef e As TShoppingCartItemQuantityChangedEventArgs)
    Public Event ShoppingCartDescriptionChanged(sender As Object)

    ''' <summary>
    ''' Each property is a dependency property with a change callback, so it can be set from XAML
    ''' bindings. The callback then writes the value back through the CLR setter, which raises
    ''' PropertyChanged for INotifyPropertyChanged listeners.
    ''' </summary>
    Public Shared ReadOnly TShoppingCartProperty As DependencyProperty = DependencyProperty.Register("TShoppingCart", GetType(TShoppingCartType), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(New TShoppingCartType, AddressOf TShoppingCartChanged))
    Public Shared ReadOnly IsAdminModusProperty As DependencyProperty = DependencyProperty.Register("IsAdminModus", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf IsAdminModusChanged))
    ''' <summary>
    ''' This property is stored separately from IsAdminModus. Nothing in this control derives one
    ''' from the other, so the host must set both.
    ''' </summary>
    Public Shared ReadOnly IsNotAdminModusProperty As DependencyProperty = DependencyProperty.Register("IsNotAdminModus", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf IsNotAdminModusChanged))
    Public Shared ReadOnly ShowImageColumnProperty As DependencyProperty = DependencyProperty.Register("ShowImageColumn", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf ShowImageColumnChanged))
    Public Shared ReadOnly ShowStockColumnsProperty As DependencyProperty = DependencyProperty.Register("ShowStockColumns", GetType(Boolean), GetType(UCRadGridViewShoppingCartItems), New FrameworkPropertyMetadata(False, AddressOf ShowStockColumnsChanged))

    Property TShoppingCart() As TShoppingCartType
        Get
            Return GetValue(TShoppingCartProperty)
        End Get
        Set(value As TShoppingCartType)
            SetValue(TShoppingCartProperty, value)
            NotifyPropertyChanged("TShoppingCart")
        End Set
    End Property

    Property IsAdminModus() As Boolean
        Get
            Return GetValue(IsAdminModusProperty)
        End Get
        Set(value As Boolean)
            SetValue(IsAdminModusProperty, value)
            NotifyPropertyChanged("IsAdminModus")
        End Set
    End Property

    Property IsNotAdminModus() As Boolean
        Get
            Return GetValue(IsNotAdminModusProperty)
        End Get
        Set(value As Boolean)
            SetValue(IsNotAdminModusProperty, value)
            NotifyPropertyChanged("IsNotAdminModus")
        End Set
    End Property

    Property ShowImageColumn() As Boolean
        Get
            Return GetValue(ShowImageColumnProperty)
        End Get
        Set(value As Boolean)
            SetValue(ShowImageColumnProperty, value)
            NotifyPropertyChanged("ShowImageColumn")
        End Set
    End Property

    Property ShowStockColumns() As Boolean
        Get
            Return GetValue(ShowStockColumnsProperty)
        End Get
        Set(value As Boolean)
            SetValue(ShowStockColumnsProperty, value)
            NotifyPropertyChanged("ShowStockColumns")
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when ImageUrl holds visible text. Otherwise the Get falls through and
    ''' returns the Boolean default, False.
    ''' </summary>
    Public ReadOnly Property HasImageUrl() As Boolean
        Get
            If Not String.IsNullOrWhiteSpace(ImageUrl) Then
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property HasNoImageUrl() As Boolean
        Get
            Return Not HasImageUrl
        End Get
    End Property

    Public Property ImageWebPageSource() As String
        Get
            Return pvImageWebPageSource
        End Get
        Set(value As String)
            pvImageWebPageSource = value
            NotifyPropertyChanged("ImageWebPageSource")
        End Set
    End Property

    Public Property Right() As Double
        Get
            Return pvRight
        End Get
        Set(value As Double)
            pvRight = value
            NotifyPropertyChanged("Right")
        End Set
    End Property

    Public Property Top() As Double
        Get
            Return pvTop
        End Get
        Set(value As Double)
            pvTop = value
            NotifyPropertyChanged("Top")
        End Set
    End Property

    Public Property ImageUrl() As String
        Get
            Return pvImageUrl
        End Get
        Set(value As String)
            pvImageUrl = value
            NotifyPropertyChanged("ImageUrl")
        End Set
    End Property

    ''' <summary>
    ''' The setter also announces HasImageUrl and HasNoImageUrl. Because of this, callers set
    ''' ImageUrl before ImagePoint so that bindings re-read both flags after the URL is in place.
    ''' </summary>
    Public Property ImagePoint() As Point
        Get
            Return pvImagePoint
        End Get
        Set(value As Point)
            pvImagePoint = value
            NotifyPropertyChanged("ImagePoint")
            NotifyPropertyChanged("HasImageUrl")
            NotifyPropertyChanged("HasNoImageUrl")
        End Set
    End Property

    ''' <summary>
    ''' Turns the floating image panel on and off. GetImageOfSelectedArticle sets it to True, and a
    ''' mouse-down on the canvas sets it back to False.
    ''' </summary>
    Public Property ShowImageCanvas() As Boolean
        Get
            Return pvShowImageCanvas
        End Get
        Set(value As Boolean)
            pvShowImageCanvas = value
            NotifyPropertyChanged("ShowImageCanvas")
        End Set
    End Property

    Private pvShowImageCanvas As Boolean
    Private pvRight As Double
    Private pvTop As Double
    Private pvImageUrl As String
    Private pvImageWebPageSource As String
    Private pvUserDataFolder As String
    Private pvImagePoint As Point

    ''' <summary>
    ''' The CLR setter calls SetValue again with the value WPF has just stored. WPF raises no second
    ''' change callback for an equal value, so this call only adds the PropertyChanged notification.
    ''' </summary>
    Private Shared Sub TShoppingCartChanged(sender As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim oSender As UCRadGridViewShoppingCartItems = sender
        oSender.TShoppingCart = e.NewValue
    End Sub
    Private Shared Sub IsAdminModusChanged(sender As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim oSender As UCRadGridViewShoppingCartItems = sender
        oSender.IsAdminModus = e.NewValue
    End Sub

    Private Shared Sub IsNotAdminModusChanged(sender As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim oSender As UCRadGridViewShoppingCartItems = sender
        oSender.IsNotAdminModus = e.NewValue
    End Sub

    Private Shared Sub ShowImageColumnChanged(sender As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim oSender As UCRadGridViewShoppingCartItems = sender
        oSender.ShowImageColumn = e.NewValue
    End Sub

    Private Shared Sub ShowStockColumnsChanged(sender As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim oSender As UCRadGridViewShoppingCartItems = sender
        oSender.ShowStockColumns = e.NewValue
    End Sub

    Public Sub New()
        Dim blockName As String = "?.?"
        ' Deze aanroep is vereist door de ontwerpfunctie.
        blockName = "1.0"
        InitializeComponent()
        blockName = "1.1"

        ' Voeg eventuele initialisaties toe na de InitializeComponent()-aanroep.
        Dim returnCode As Int16 = Constructor()
        If returnCode = 0 Then
            blockName = "1.2"
        End If
    End Sub

    ''' <summary>
    ''' Makes the control its own binding source for everything under GridContent, so XAML bindings
    ''' resolve to the properties declared here. Returns 0, which the caller checks.
    ''' </summary>
    Private Function Constructor() As Int16
        Dim blockName As String = "?.?"
        blockName = "1.0"
        Me.GridContent.DataContext = Me

        blockName = "1.1"
        Return 0
    End Function

    ''' <summary>
    ''' Raises PropertyChanged for the given property name. Each setter here calls it after storing
    ''' the new value.
    ''' </summary>
    Private Sub NotifyPropertyChanged(name As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(name))
    End Sub

    Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Chooses the action by the Name of the clicked button. Each action reads the row object from
    ''' the button's DataContext.
    ''' </summary>
    Private Sub RadButton_Click(sender As Object, e As RoutedEventArgs)
        Dim blockName As String = "?.?"
        blockName = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadButton Then
            Dim oRadButton As Telerik.Windows.Controls.RadButton = sender
            Dim oTArticle As TArticleType
            Dim oTShoppingCartItem As TShoppingCartItemType

            blockName = "1.1"
            Select Case oRadButton.Name

                Case "RadButtonSwapWithAlternative"
                    blockName = "2.0"
                    oTArticle = oRadButton.DataContext
                    ' The alternative article comes from the button's own row. The cart item it
                    ' would replace is the DataContext of the nearest enclosing RadGridView, which
                    ' is the nested grid of alternatives inside that cart row.
                    oTShoppingCartItem = Telerik.Windows.Controls.ParentOfTypeExtensions.GetVisualParent(Of Telerik.Windows.Controls.RadGridView)(oRadButton).DataContext

                    blockName = "2.1"
                    Dim oTSwapWithAlternativeEventArgs As New TSwapWithAlternativeEventArgs
                    oTSwapWithAlternativeEventArgs.TArticle = oTArticle
                    oTSwapWithAlternativeEventArgs.TShoppingCartItem = oTShoppingCartItem

                    blockName = "2.2"
                    RaiseEvent SwapWithAlternative(Me, oTSwapWithAlternativeEventArgs)
                    blockName = "2.3"

                Case "RadButtonShoppingCartItemDelete"
                    blockName = "3.0"
                    oTShoppingCartItem = oRadButton.DataContext

                    blockName = "3.1"
                    ' A single item is wrapped in a collection so that this button raises the same
                    ' delete event as a grid deletion of several rows.
                    Dim oTShoppingCartItemCollObsDeleteEventArgs As New TShoppingCartItemCollObsDeleteEventArgs
                    oTShoppingCartItemCollObsDeleteEventArgs.TShoppingCartItemCollObs.Add(oTShoppingCartItem)

                    blockName = "3.2"
                    RaiseEvent ShoppingCartItemCollObsDelete(Me, oTShoppingCartItemCollObsDeleteEventArgs)
                    blockName = "3.3"

                Case "RadButtonShoppingCartItemImage"
                    blockName = "4.0"
                    oTShoppingCartItem = oRadButton.DataContext
                    blockName = "4.1"
                    ' The image is loaded first, and ImagePoint is set second. The ImagePoint
                    ' setter re-announces HasImageUrl, so this order lets bindings see the new
                    ' ImageUrl.
                    GetImageOfSelectedArticle(oTShoppingCartItem.TArticle)
                    blockName = "4.2"
                    ' Stores the button's top-left corner in GridContent coordinates.
                    ' Grid_SizeChanged uses it to position the image panel.
                    ImagePoint = oRadButton.TranslatePoint(New Point(0, 0), GridContent)

                Case "RadButtonTArticleImage"
                    blockName = "5.0"
                    oTArticle = oRadButton.DataContext
                    blockName = "5.1"
                    GetImageOfSelectedArticle(oTArticle)
                    blockName = "5.2"
                    ImagePoint = oRadButton.TranslatePoint(New Point(0, 0), GridContent)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reacts only to the quantity spinner of a cart row. A null new value or a missing row object
    ''' raises nothing.
    ''' </summary>
    Private Sub RadNumericUpDown_ValueChanged(sender As Object, e As Telerik.Windows.Controls.RadRangeBaseValueChangedEventArgs)
        Dim blockName As String = "?.?"
        blockName = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadNumericUpDown Then
            Dim oRadNumericUpDown As Telerik.Windows.Controls.RadNumericUpDown = sender
            blockName = "1.1"
            Select Case oRadNumericUpDown.Name
                Case "RadNumericUpDownShoppingCartItemQuantity"
                    blockName = "2.0"
                    Dim oTShoppingCartItem As TShoppingCartItemType = oRadNumericUpDown.DataContext

                    blockName = "2.1"
                    If e.NewValue IsNot Nothing Then
                        If oTShoppingCartItem IsNot Nothing Then
                            If oTShoppingCartItem.TArticle.Multiply = True Then
                                ' When the article must be ordered in multiples, the quantity is
                                ' rounded up to the next multiple of MinimumOrderQuantity. For
                                ' example, a new value of 7 with a minimum of 5 gives a rest of 2,
                                ' so the quantity becomes 7 + (5 − 2) = 10. A value of 10 has a
                                ' rest of 0 and stays unchanged.
                                Dim oDecimalRest As Decimal = e.NewValue Mod Convert.ToDouble(oTShoppingCartItem.TArticle.MinimumOrderQuantity)
                                If oDecimalRest <> 0 Then
                                    oTShoppingCartItem.Quantity = e.NewValue + Convert.ToDouble(oTShoppingCartItem.TArticle.MinimumOrderQuantity - oDecimalRest)
                                End If
                            End If
                            Dim oTShoppingCartItemQuantityChangedEventArgs As New TShoppingCartItemQuantityChangedEventArgs
                            oTShoppingCartItemQuantityChangedEventArgs.TShoppingCartItem = oTShoppingCartItem
                            ' The event carries the spinner's value as typed (7 in the example
                            ' above), not the rounded Quantity stored on the item.
                            oTShoppingCartItemQuantityChangedEventArgs.NewQuantity = e.NewValue
                            If e.OldValue IsNot Nothing Then
                                oTShoppingCartItemQuantityChangedEventArgs.OldQuantity = e.OldValue
                            Else
                                ' The first value of a spinner has no previous value, so the event
                                ' reports 0 as the old quantity.
                                oTShoppingCartItemQuantityChangedEventArgs.OldQuantity = 0
                            End If
                            blockName = "2.2"
                            RaiseEvent ShoppingCartItemQuantityChanged(Me, oTShoppingCartItemQuantityChangedEventArgs)
                            blockName = "2.3"
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows either the article's stored image URL or a web image search for it, then opens the
    ''' panel. Returns 0 on every path.
    ''' </summary>
    Public Function GetImageOfSelectedArticle(ByVal pTArticle As TArticleType) As Int16
        Dim blockName As String = "?.?"
        Dim oSplit() As String = Nothing
        Dim oProductName As String = String.Empty
        Dim oTImageStruct As New TImageStruct
        blockName = "1.0"
        ' The search term is the part after the first hyphen, or the whole name when it has none.
        ' For "AB-123-X" the search term is "123".
        oSplit = pTArticle.Name.Split("-"c)
        oProductName = If(oSplit.Length > 1, oSplit(1), pTArticle.Name)
        If Not String.IsNullOrWhiteSpace(pTArticle.ImageUrl) Then
            blockName = "1.1"
            Me.ImageUrl = pTArticle.ImageUrl
            blockName = "1.2"
        Else
            blockName = "2.1"
            ' Builds an image-search URL from the brand and the search term, with the text
            ' percent-escaped. For brand "Acme" and name "AB-123-X", the query becomes
            ' "Acme%20123". The browser is enlarged to 1000×500 to show the search results.
            ImageWebPageSource = "https://www.google.com/search?q=" + Uri.EscapeDataString(pTArticle.Brand + " " + oProductName) + "&tbm=isch"
            WebView2Browser.Height = 500
            WebView2Browser.Width = 1000
            blockName = "2.3"
        End If
        ShowImageCanvas = True
        Return 0
    End Function

    ''' <summary>
    ''' Forwards every row the grid is about to delete as one collection in a single delete event.
    ''' The deletion itself is left to continue.
    ''' </summary>
    Private Sub RadGridView_Deleting(sender As Object, e As GridViewDeletingEventArgs)
        Dim blockName As String = "?.?"
        blockName = "1.0"
        If TypeOf sender Is Telerik.Windows.Controls.RadGridView Then
            Dim oRadGridView As Telerik.Windows.Controls.RadGridView = sender
            blockName = "1.1"
            Select Case oRadGridView.Name
                Case "RadGridViewShoppingCartItems"
                    blockName = "2.1"
                    Dim oTShoppingCartItemCollObsDeleteEventArgs As New TShoppingCartItemCollObsDeleteEventArgs
                    For Each oItem As TShoppingCartItemType In e.Items
                        oTShoppingCartItemCollObsDeleteEventArgs.TShoppingCartItemCollObs.Add(oItem)
                    Next
                    blockName = "2.1"
                    RaiseEvent ShoppingCartItemCollObsDelete(Me, oTShoppingCartItemCollObsDeleteEventArgs)
                    blockName = "2.2"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Asks for a target file and writes the grid to it as an xlsx workbook. Returns -1 if anything
    ''' throws. Otherwise the function ends without a Return, which gives 0, including when the
    ''' dialog is cancelled.
    ''' </summary>
    Public Function ExportToXlsx(ByVal pDefaultFileName As String) As Int16
        Dim blockName As String = "?.?"
        Try
            blockName = "1.0"
            Dim oSaveFileDialog As New System.Windows.Forms.SaveFileDialog
            oSaveFileDialog.DefaultExt = ".xlsx"
            oSaveFileDialog.Filter = "Excel Worksheets|*.xlsx"
            oSaveFileDialog.FilterIndex = 1
            oSaveFileDialog.FileName = pDefaultFileName + ".xlsx"

            Dim res = oSaveFileDialog.ShowDialog()
            If res = System.Windows.Forms.DialogResult.OK Then
                Using stream As Stream = oSaveFileDialog.OpenFile()
                    Dim options = New Telerik.Windows.Controls.GridViewDocumentExportOptions() With {
                      .ShowColumnFooters = False,
                      .ShowColumnHeaders = True,
                      .ShowGroupFooters = False,
                      .AutoFitColumnsWidth = True,
                        .Culture = System.Threading.Thread.CurrentThread.CurrentCulture}
                    ' The image and delete columns are hidden so they are left out of the
                    ' workbook. The Finally block shows them again even if the export throws, and
                    ' it always sets them visible, whatever they were before.
                    GridViewDataColumnImage.IsVisible = False
                    GridViewDataColumnDelete.IsVisible = False
                    Try
                        Telerik.Windows.Controls.GridViewDataControlExportExtensions.ExportToXlsx(RadGridViewShoppingCartItems, stream, options)
                    Finally
                        GridViewDataColumnImage.IsVisible = True
                        GridViewDataColumnDelete.IsVisible = True
                    End Try
                End Using
            End If

        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Runs for each element being exported. It changes only cells of columns whose type is exactly
    ''' GridViewDataColumn, so derived column types pass through untouched.
    ''' </summary>
    Private Sub RadGridView_ElementExportingToDocument(sender As Object, e As GridViewElementExportingToDocumentEventArgs)
        If e.Element = Telerik.Windows.Controls.ExportElement.Cell Then

            Try
                Dim oGridViewCellExportingEventArgs As GridViewCellExportingEventArgs = TryCast(e, GridViewCellExportingEventArgs)

                Dim oGridViewDocumentVisualExportParameters As GridViewDocumentVisualExportParameters = TryCast(oGridViewCellExportingEventArgs.VisualParameters, GridViewDocumentVisualExportParameters)
                If oGridViewCellExportingEventArgs.Column.GetType Is GetType(GridViewDataColumn) Then

                    If CType(oGridViewCellExportingEventArgs.Column, GridViewDataColumn).Name = "GridViewDataColumnQuantity" Then
                        Dim oTShoppingCartItem As TShoppingCartItemType = oGridViewCellExportingEventArgs.DataContext
                        ' The quantity cell is exported from the item's Quantity property instead
                        ' of the cell's displayed value.
                        oGridViewCellExportingEventArgs.Value = oTShoppingCartItem.Quantity
                    End If
                    If CStr(CType(oGridViewCellExportingEventArgs.Column, GridViewDataColumn).Tag) = "Discount" Then
                        Dim oTShoppingCartItem As TShoppingCartItemType = oGridViewCellExportingEventArgs.DataContext
                        ' Discount text loses its trailing percent sign, and its decimal point
                        ' becomes a comma. For example, "12.5%" becomes "12,5", written with
                        ' format "0,00".
                        oGridViewCellExportingEventArgs.Value = CType(oGridViewCellExportingEventArgs.Value, String).TrimEnd("%"c)
                        oGridViewCellExportingEventArgs.Value = CType(oGridViewCellExportingEventArgs.Value, String).Replace("."c, ","c)
                        oGridViewDocumentVisualExportParameters.Style = New Telerik.Windows.Controls.GridView.CellSelectionStyle() With {.Format = New Telerik.Windows.Documents.Spreadsheet.Model.CellValueFormat("0,00")}
                    End If

                    If CStr(CType(oGridViewCellExportingEventArgs.Column, GridViewDataColumn).Tag) = "Price" Then
                        Dim oTShoppingCartItem As TShoppingCartItemType = oGridViewCellExportingEventArgs.DataContext
                        ' A price shown as "On demand" is exported as an empty cell. Other prices
                        ' lose a leading euro or pound sign and use a comma as the decimal
                        ' separator. For example, "€12.50" becomes "12,50".
                        If CType(oGridViewCellExportingEventArgs.Value, String) = "On demand" Then
                            oGridViewCellExportingEventArgs.Value = ""
                        End If
                        oGridViewCellExportingEventArgs.Value = CType(oGridViewCellExportingEventArgs.Value, String).TrimStart("€"c)
                        oGridViewCellExportingEventArgs.Value = CType(oGridViewCellExportingEventArgs.Value, String).TrimStart("£"c)
                        oGridViewCellExportingEventArgs.Value = CType(oGridViewCellExportingEventArgs.Value, String).Replace("."c, ","c)
                        oGridViewDocumentVisualExportParameters.Style = New Telerik.Windows.Controls.GridView.CellSelectionStyle() With {.Format = New Telerik.Windows.Documents.Spreadsheet.Model.CellValueFormat("0,00")}
                    End If
                End If

            Catch ex As Exception
                ' Any failure while reshaping a cell is swallowed, so the cell is exported with
                ' whatever value it had reached and the export goes on.
                Dim oCounter As Integer = 0
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fires after an edit of any cell, not only the description cell.
    ''' </summary>
    Private Sub RadGridViewShoppingCartItems_CellEditEnded(sender As Object, e As GridViewCellEditEndedEventArgs)
        RaiseEvent ShoppingCartDescriptionChanged(Me)
    End Sub

    ''' <summary>
    ''' Hides the panel and clears both image sources. The image grid is collapsed to zero size and
    ''' the layout is flushed before the size is reset to NaN (automatic). This makes the next image
    ''' produce a fresh SizeChanged, so the panel is positioned again.
    ''' </summary>
    Private Sub Canvas_MouseDown(sender As Object, e As MouseButtonEventArgs)
        ShowImageCanvas = False
        ImageUrl = Nothing
        ImageWebPageSource = Nothing
        GridImage.Height = 0
        GridImage.Width = 0
        DoEvents()
        GridImage.Height = Double.NaN
        GridImage.Width = Double.NaN

    End Sub

    ''' <summary>
    ''' Dispatcher.Invoke is synchronous. Queuing an empty delegate at Background priority returns
    ''' only after the dispatcher has run pending work of higher priority, such as layout.
    ''' </summary>
    Public Shared Sub DoEvents()
        Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, New Action(Function() As Int16
                                                                                            Return 0
                                                                                        End Function))
    End Sub

    Private Sub Grid_SizeChanged(sender As Object, e As SizeChangedEventArgs)
        Dim blockName As String = "?.?"
        blockName = "1.0"
        If TypeOf sender Is Grid Then
            Dim oGrid As Grid = sender
            blockName = "1.1"
            Select Case oGrid.Name
                Case "GridImage"

                    ' Puts the panel's right edge at the button's left edge and its top level with
                    ' the button, then lifts it so it ends at the footer's top. Example: point
                    ' (800, 400), panel 300×250, footer at y 550. Right = 500, Top = 400, overlap
                    ' = 400 + 250 − 550 = 100, so Top becomes 300.
                    Right = ImagePoint.X - GridImage.ActualWidth
                    Top = ImagePoint.Y
                    Dim oPoint As Point = GridFooter.TranslatePoint(New Point(0, 0), GridContent)
                    Dim oDelta = Top + GridImage.ActualHeight - oPoint.Y
                    If oDelta > 0 Then
                        Top = Top - oDelta
                    End If
            End Select
        End If
    End Sub


    ''' <summary>
    ''' CreationProperties take effect only if set before the WebView2 creates its core browser, so
    ''' they are set in Initialized. The user data folder is placed under the roaming
    ''' application-data folder. The cursor override is cleared whether or not this succeeds.
    ''' </summary>
    Private Sub WebView2_Initialized(sender As Object, e As EventArgs)
        Dim oWebView2 As WebView2 = Nothing
        Dim blockName As String = "?.?"
        Try
            blockName = "1.0"
            If TypeOf sender Is WebView2 Then
                oWebView2 = sender
                blockName = "1.1"
                oWebView2.CreationProperties = New CoreWebView2CreationProperties()
                blockName = "1.2"
                oWebView2.CreationProperties.UserDataFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName)
                blockName = "1.3"
            End If
        Catch ex As Exception

        Finally
            Mouse.OverrideCursor = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Once the core browser exists, its default context menus and browser accelerator keys are
    ''' turned off. Any exception is ignored, and the cursor override is cleared in every case.
    ''' </summary>
    Private Sub WebView2_CoreWebView2InitializationCompleted(sender As Object, e As CoreWebView2InitializationCompletedEventArgs)
        Dim oWebView2 As WebView2 = Nothing
        Dim blockName As String = "?.?"
        Try
            blockName = "1.0"
            If TypeOf sender Is WebView2 Then
                oWebView2 = sender
                blockName = "1.1"
                oWebView2.CoreWebView2.Settings.AreDefaultContextMenusEnabled = False
                oWebView2.CoreWebView2.Settings.AreBrowserAcceleratorKeysEnabled = False
                blockName = "1.3"
            End If
        Catch ex As Exception

        Finally
            Mouse.OverrideCursor = Nothing
        End Try
    End Sub
End Class
