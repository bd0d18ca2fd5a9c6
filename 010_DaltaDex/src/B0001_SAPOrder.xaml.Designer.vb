Option Strict On
Option Explicit On


Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Automation
Imports System.Windows.Media
Imports TD

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class B0001_SAPOrder
    Inherits Global.Telerik.Windows.Controls.RadWindow
    Implements System.Windows.Markup.IComponentConnector, System.Windows.Markup.IStyleConnector

    Friend WithEvents PrintDocument As Global.System.Drawing.Printing.PrintDocument

    Friend WithEvents WINMain As DaltaDex.B0001_SAPOrder

    Friend WithEvents GridRoot As Global.System.Windows.Controls.Grid

    Friend WithEvents RadBusyIndicatorLoading As Global.Telerik.Windows.Controls.RadBusyIndicator

    Friend WithEvents ImageLogo As Global.System.Windows.Controls.Image

    Friend WithEvents RadButtonHome As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonOrderOverview As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonDocuments As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonMessages As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonPriceLists As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonBatteries As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents ImageNameLogo As Global.System.Windows.Controls.Image

    Friend WithEvents RadSplitButtonShoppingCarts As Global.Telerik.Windows.Controls.RadSplitButton

    Friend WithEvents RadButtonLastCarSearchedActiveShoppingCart As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadWatermarkTextBoxNewShoppingCartReference As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonAddShoppingCart As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonSettings As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents GridContent As Global.System.Windows.Controls.Grid

    Friend WithEvents GridSearchAndShoppingCarts As Global.System.Windows.Controls.Grid

    Friend WithEvents RadTabControlSearch As Global.Telerik.Windows.Controls.RadTabControl

    Friend WithEvents RadTabItemVIN As Global.Telerik.Windows.Controls.RadTabItem

    Friend WithEvents RadWatermarkTextBoxVINToSearch As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonSearchByVIN As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadTabItemModel As Global.Telerik.Windows.Controls.RadTabItem

    Friend WithEvents RadComboBoxBrandMMT As Global.Telerik.Windows.Controls.RadComboBox

    Friend WithEvents RadComboBoxModelMMT As Global.Telerik.Windows.Controls.RadComboBox

    Friend WithEvents RadButtonSearchByModel As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadTabItemArticleCode As Global.Telerik.Windows.Controls.RadTabItem

    Friend WithEvents RadComboBoxBrand As Global.Telerik.Windows.Controls.RadComboBox

    Friend WithEvents RadWatermarkTextBoxArticleNameToSearch As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonAddArticle As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadTabItemPriceRequest As Global.Telerik.Windows.Controls.RadTabItem

    Friend WithEvents TextBoxPriceRequestFileLocation As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonPriceRequestFileLocation As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonDownloadPriceRequestTemplate As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonSendPriceRequest As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonAddPriceRequestToCart As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadWatermarkTextBoxTShoppingCartActiveNewReference2 As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonEditReference2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonCancelReference2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonSaveReference2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadWatermarkTextBoxTShoppingCartActiveNewWACSReference2 As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonEditWACSReference2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonCancelWACSReference2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonSaveWACSReference2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents CheckBoxIsRenleTorOrder2 As Global.System.Windows.Controls.CheckBox

    Friend WithEvents UCRadGridViewShoppingCartItems2 As DaltaDex.UCRadGridViewShoppingCartItems

    Friend WithEvents TextBoxNews As Global.System.Windows.Controls.TextBlock

    Friend WithEvents RadButtonExportShoppingCartPrices2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonPrepareOrder2 As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadWatermarkTextBoxTShoppingCartActiveNewReference As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonEditReference As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonCancelReference As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonSaveReference As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadWatermarkTextBoxTShoppingCartActiveNewWACSReference As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonEditWACSReference As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonCancelWACSReference As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonSaveWACSReference As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents CheckBoxIsRenleTorOrder As Global.System.Windows.Controls.CheckBox

    Friend WithEvents UCRadGridViewShoppingCartItems As DaltaDex.UCRadGridViewShoppingCartItems

    Friend WithEvents RadButtonExportShoppingCartPrices As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonPrepareOrder As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents WebView2Informex As Global.Microsoft.Web.WebView2.Wpf.WebView2

    Friend WithEvents PopupOver As Global.System.Windows.Controls.Primitives.Popup

    Friend WithEvents RadButtonPrintInformex As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents GridOrderInformation As Global.System.Windows.Controls.Grid

    Friend WithEvents TextBoxOrderReference As Global.System.Windows.Controls.TextBox

    Friend WithEvents TextBoxOrderWACSReference As Global.System.Windows.Controls.TextBox

    Friend WithEvents CheckBoxBoxOrderIsRenleTorOrder As Global.System.Windows.Controls.CheckBox

    Friend WithEvents RadDatePickerOrderPrefDate As Global.Telerik.Windows.Controls.RadDatePicker

    Friend WithEvents RadComboBoxDeliveryAddress As Global.Telerik.Windows.Controls.RadComboBox

    Friend WithEvents RadWatermarkTextBoxOrderComment As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonTShoppingCartAddImage As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadListBoxTShoppingCartActiveImages As Global.System.Windows.Controls.ListView

    Friend WithEvents RadButtonBackToShoppingCart As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonOrder As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents UCRadGridViewShoppingCartItemsOrderOverview As DaltaDex.UCRadGridViewShoppingCartItems

    Friend WithEvents RadGridViewOrderOverview As Global.Telerik.Windows.Controls.RadGridView

    Friend WithEvents RadGridViewOrderOverviewDetails As Global.Telerik.Windows.Controls.RadGridView

    Friend WithEvents RadButtonExportOrderPrices As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadDatePickerOrderOverviewStartDate As Global.Telerik.Windows.Controls.RadDatePicker

    Friend WithEvents RadDatePickerOrderOverviewEndDate As Global.Telerik.Windows.Controls.RadDatePicker

    Friend WithEvents RadButtonOrderOverviewRefresh As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents LabelArticleBrand As Global.System.Windows.Controls.Label

    Friend WithEvents RadComboBoxOrderFilterBrand As Global.Telerik.Windows.Controls.RadComboBox

    Friend WithEvents LabelArticleName As Global.System.Windows.Controls.Label

    Friend WithEvents RadWatermarkTextBoxArticleName As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonSearchOrderByArticleName As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents LabelWACSReference As Global.System.Windows.Controls.Label

    Friend WithEvents RadWatermarkTextBoxWACSReference As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonSearchOrderByWACSReference As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents counterClockwiseButton As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents clockwiseButton As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents TextBoxCurrentPage As Global.System.Windows.Controls.TextBox

    Friend WithEvents PART_btnZoomOut As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents fitToWidthButton As Global.Telerik.Windows.Controls.RadToggleButton

    Friend WithEvents fitToPageButton As Global.Telerik.Windows.Controls.RadToggleButton

    Friend WithEvents pdfViewer As Global.Telerik.Windows.Controls.RadPdfViewer

    Friend WithEvents RadDatePickerDocumentStartDate As Global.Telerik.Windows.Controls.RadDatePicker

    Friend WithEvents RadDatePickerDocumentEndDate As Global.Telerik.Windows.Controls.RadDatePicker

    Friend WithEvents RadButtonApplyDocumentFilter As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadListBoxDocuments As Global.Telerik.Windows.Controls.RadListBox

    Friend WithEvents RadTileListMessages As Global.Telerik.Windows.Controls.RadListBox

    Friend WithEvents RadDatePickerMessageMonth As Global.Telerik.Windows.Controls.RadDatePicker

    Friend WithEvents RadWatermarkTextBoxSearchTermMessage As Global.Telerik.Windows.Controls.RadWatermarkTextBox

    Friend WithEvents RadButtonApplyMessageFilter As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents WebView2Batteries As Global.Microsoft.Web.WebView2.Wpf.WebView2

    Friend WithEvents RadButtonReturnHome As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonResetCategory As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadButtonResetUnit As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents RadTreeViewTRowCollObsCategories As Global.Telerik.Windows.Controls.RadTreeView

    Friend WithEvents RadListBoxTRowCollObsUnits As Global.Telerik.Windows.Controls.RadListBox

    Friend WithEvents RadGridViewTRowCollObsDetails As Global.Telerik.Windows.Controls.RadGridView

    Friend WithEvents GridViewDataColumnAddDetailToShoppingCart As Global.Telerik.Windows.Controls.GridViewDataColumn

    Friend WithEvents GroupBoxImage As Global.System.Windows.Controls.GroupBox

    Friend WithEvents GridUnitImage As Global.System.Windows.Controls.Grid

    Friend WithEvents ImageUnit As Global.System.Windows.Controls.Image

    Friend WithEvents GridUnitImageButtons As Global.System.Windows.Controls.Grid

    Friend WithEvents RadButtonPrintYQService As Global.Telerik.Windows.Controls.RadButton

    Friend WithEvents sbMessage As Global.System.Windows.Controls.Primitives.StatusBarItem

    Friend WithEvents ImageGuide As Global.System.Windows.Controls.Image

    Private _contentLoaded As Boolean
End Class
