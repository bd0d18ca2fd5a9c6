Imports System.Windows.Markup
Imports System.Windows.Threading
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.GridView
Imports Telerik.Windows.Controls.GridView.Export
Imports Telerik.Windows.Documents.Spreadsheet
Imports Telerik.Windows.Data
Imports System.Windows.Media.Animation
Imports System.Media
Imports System.Windows.Controls.Primitives
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports LyINV00T
Imports Telerik.Windows.Zip
Imports System.IO.Compression
Imports Telerik.Windows.Documents.Fixed
Imports Microsoft.Web
Imports System.Windows
Imports Microsoft.Web.WebView2
Imports Microsoft.Web.WebView2.Core

Partial Class k
    Inherits RadWindow

    ''' <summary>
    ''' WithEvents fields let methods bind to these controls with Handles clauses. Assigning a new
    ''' object to one of these fields moves those handlers to the new object and detaches them from
    ''' the old one. This field holds an instance of this same class.
    ''' </summary>
    Friend WithEvents WINMain As k
    Friend WithEvents GridRoot As System.Windows.Controls.Grid
    ''' <summary>
    ''' The busy overlay of a RadBusyIndicator shows only while its IsBusy property is true. Any
    ''' code that sets it must clear it again on every path, failures included, or the window stays
    ''' covered.
    ''' </summary>
    Friend WithEvents RadBusyIndicatorLoading As Telerik.Windows.Controls.RadBusyIndicator
    Friend WithEvents ImageLogo As System.Windows.Controls.Image
    Friend WithEvents RadButtonHome As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonOrderOverview As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonDocuments As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonMessages As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonPriceLists As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonBatteries As Telerik.Windows.Controls.RadButton
    Friend WithEvents ImageNameLogo As System.Windows.Controls.Image
    ''' <summary>
    ''' A RadSplitButton raises Click only for its main button part. Its drop-down part opens
    ''' separate drop-down content instead, so the two parts need separate handling.
    ''' </summary>
    Friend WithEvents RadSplitButtonShoppingCarts As Telerik.Windows.Controls.RadSplitButton
    Friend WithEvents RadButtonLastCarSearchedActiveShoppingCart As Telerik.Windows.Controls.RadButton
    ''' <summary>
    ''' A RadWatermarkTextBox shows its watermark only while its text is empty. The watermark is
    ''' never part of the Text value that code reads from it.
    ''' </summary>
    Friend WithEvents RadWatermarkTextBoxNewShoppingCartReference As Telerik.Windows.Controls.RadWatermarkTextBox
    Friend WithEvents RadButtonAddShoppingCart As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonSettings As Telerik.Windows.Controls.RadButton
    Friend WithEvents GridContent As System.Windows.Controls.Grid
    Friend WithEvents GridSearchAndShoppingCarts As System.Windows.Controls.Grid
    ''' <summary>
    ''' A RadTabControl shows the content of only its selected item at a time. Controls placed in an
    ''' unselected tab stay hidden until that tab is chosen.
    ''' </summary>
    Friend WithEvents RadTabControlSearch As Telerik.Windows.Controls.RadTabControl
    Friend WithEvents RadTabItemVIN As Telerik.Windows.Controls.RadTabItem
    Friend WithEvents RadWatermarkTextBoxVINToSearch As Telerik.Windows.Controls.RadWatermarkTextBox
    Friend WithEvents RadButtonSearchByVIN As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadTabItemModel As Telerik.Windows.Controls.RadTabItem
    ''' <summary>
    ''' The SelectedItem of a RadComboBox is null while nothing is chosen. Code reading either combo
    ''' box must allow for that case before using the value.
    ''' </summary>
    Friend WithEvents RadComboBoxBrandMMT As Telerik.Windows.Controls.RadComboBox
    Friend WithEvents RadComboBoxModelMMT As Telerik.Windows.Controls.RadComboBox
    Friend WithEvents RadButtonSearchByModel As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadTabItemArticleCode As Telerik.Windows.Controls.RadTabItem
    Friend WithEvents RadComboBoxBrand As Telerik.Windows.Controls.RadComboBox
    Friend WithEvents RadWatermarkTextBoxArticleNameToSearch As Telerik.Windows.Controls.RadWatermarkTextBox
    Friend WithEvents RadButtonAddArticle As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadTabItemPriceRequest As Telerik.Windows.Controls.RadTabItem
    ''' <summary>
    ''' Despite the TextBox in its name, this field is typed RadWatermarkTextBox, the same control
    ''' type as the other text inputs declared here.
    ''' </summary>
    Friend WithEvents TextBoxPriceRequestFileLocation As Telerik.Windows.Controls.RadWatermarkTextBox
    Friend WithEvents RadButtonPriceRequestFileLocation As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonDownloadPriceRequestTemplate As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonSendPriceRequest As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonAddPriceRequestToCart As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadWatermarkTextBoxTShoppingCartActiveNewReference2 As Telerik.Windows.Controls.RadWatermarkTextBox
    Friend WithEvents RadButtonEditReference2 As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonCancelReference2 As Telerik.Windows.Controls.RadButton
    Friend WithEvents RadButtonSaveReference2 As Telerik.Windows.Controls.RadButton
    ''' <summary>
    ''' The RadTreeView, RadListBox and RadGridView declared here each raise their own selection
    ''' events. In each of them, SelectedItem is null while nothing is selected.
    ''' </summary>
    Friend WithEvents RadTreeViewTRowCollObsCategories As Telerik.Windows.Controls.RadTreeView
    Friend WithEvents RadListBoxTRowCollObsUnits As Telerik.Windows.Controls.RadListBox
    ''' <summary>
    ''' A RadGridView creates one row for each object in its ItemsSource, and its data columns bind
    ''' to properties of those objects.
    ''' </summary>
    Friend WithEvents RadGridViewTRowCollObsDetails As Telerik.Windows.Controls.RadGridView
    ''' <summary>
    ''' This is a grid column, not a button. Clicks on its cells arrive through the grid's events,
    ''' not a Click handler on this field.
    ''' </summary>
    Friend WithEvents GridViewDataColumnAddDetailToShoppingCart As Telerik.Windows.Controls.GridViewDataColumn
    Friend WithEvents GroupBoxImage As System.Windows.Controls.GroupBox
    Friend WithEvents GridUnitImage As System.Windows.Controls.Grid
    ''' <summary>
    ''' A WPF Image renders nothing while its Source is null. This holds for every Image field here,
    ''' so an unset image leaves an empty area rather than raising an error.
    ''' </summary>
    Friend WithEvents ImageUnit As System.Windows.Controls.Image
    Friend WithEvents GridUnitImageButtons As System.Windows.Controls.Grid
    Friend WithEvents RadButtonPrintYQService As Telerik.Windows.Controls.RadButton
    ''' <summary>
    ''' StatusBarItem is a ContentControl, so its Content can hold plain text or any other object,
    ''' which is then shown in the status bar.
    ''' </summary>
    Friend WithEvents sbMessage As System.Windows.Controls.Primitives.StatusBarItem
    Friend WithEvents ImageGuide As System.Windows.Controls.Image

End Class
