' Stand-in for Telerik UI for WPF (used by 010_DaltaDex): compile-level controls, each deriving from the WPF class it
' stands for, with only the members the program's XAML and code use. No Telerik theming, look or document export.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Data
Imports System.Windows.Media

Namespace Telerik.Windows.Controls

    ''' <summary>Window with Telerik's Header, IsOpen, CanClose and WindowStateChanged on a WPF Window.</summary>
    Public Class RadWindow
        Inherits Window

        Public Shared ReadOnly HeaderProperty As DependencyProperty = DependencyProperty.Register("Header", GetType(Object), GetType(RadWindow),
            New PropertyMetadata(Nothing, Sub(d, e) CType(d, Window).Title = If(e.NewValue Is Nothing, String.Empty, e.NewValue.ToString)))

        Public Property Header As Object
            Get
                Return GetValue(HeaderProperty)
            End Get
            Set(value As Object)
                SetValue(HeaderProperty, value)
            End Set
        End Property

        Public Property CanClose As Boolean = True

        ''' <summary>As Telerik's: set by the window's own code and read after ShowDialog; setting it does not close the window.</summary>
        Public Shadows Property DialogResult As Boolean?

        Public Shadows Function ShowDialog() As Boolean?
            MyBase.ShowDialog()
            Return DialogResult
        End Function

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return IsVisible
            End Get
        End Property

        Public Event WindowStateChanged As EventHandler

        Protected Overrides Sub OnStateChanged(e As EventArgs)
            MyBase.OnStateChanged(e)
            RaiseEvent WindowStateChanged(Me, e)
        End Sub

        Protected Overrides Sub OnClosing(e As ComponentModel.CancelEventArgs)
            If Not CanClose Then e.Cancel = True
            MyBase.OnClosing(e)
        End Sub
    End Class

    Public Class RadButton
        Inherits Button
    End Class

    Public Class RadToggleButton
        Inherits ToggleButton
    End Class

    ''' <summary>Button with a drop-down part shown in a popup while IsOpen is set.</summary>
    Public Class RadSplitButton
        Inherits Button

        Private ReadOnly fldPopup As New Popup With {.StaysOpen = False}

        Public Shared ReadOnly IsOpenProperty As DependencyProperty = DependencyProperty.Register("IsOpen", GetType(Boolean), GetType(RadSplitButton),
            New FrameworkPropertyMetadata(False, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, Sub(d, e) CType(d, RadSplitButton).fldPopup.IsOpen = CBool(e.NewValue)))

        Public Shared ReadOnly DropDownContentProperty As DependencyProperty = DependencyProperty.Register("DropDownContent", GetType(Object), GetType(RadSplitButton),
            New PropertyMetadata(Nothing, Sub(d, e) CType(d, RadSplitButton).fldPopup.Child = TryCast(e.NewValue, UIElement)))

        ''' <summary>
        ''' There is no drop-down arrow part here, unlike Telerik's RadSplitButton, whose arrow
        ''' opens the drop-down; the popup opens only when IsOpen is set by code or a binding, and
        ''' when it closes (StaysOpen is False, so a click outside closes it) IsOpen is cleared.
        ''' </summary>
        Public Sub New()
            fldPopup.PlacementTarget = Me
            AddLogicalChild(fldPopup)
            AddHandler fldPopup.Closed, Sub() IsOpen = False
        End Sub

        Public Property IsOpen As Boolean
            Get
                Return CBool(GetValue(IsOpenProperty))
            End Get
            Set(value As Boolean)
                SetValue(IsOpenProperty, value)
            End Set
        End Property

        Public Property DropDownContent As Object
            Get
                Return GetValue(DropDownContentProperty)
            End Get
            Set(value As Object)
                SetValue(DropDownContentProperty, value)
            End Set
        End Property
    End Class

    Public Class RadWatermarkTextBox
        Inherits TextBox

        ''' <summary>Shown as the tool tip (the stand-in draws no watermark).</summary>
        Public Shared ReadOnly WatermarkProperty As DependencyProperty = DependencyProperty.Register("Watermark", GetType(Object), GetType(RadWatermarkTextBox),
            New PropertyMetadata(Nothing, Sub(d, e) CType(d, RadWatermarkTextBox).ToolTip = e.NewValue))

        Public Property Watermark As Object
            Get
                Return GetValue(WatermarkProperty)
            End Get
            Set(value As Object)
                SetValue(WatermarkProperty, value)
            End Set
        End Property
    End Class

    Public Class RadComboBox
        Inherits ComboBox
    End Class

    Public Class RadDatePicker
        Inherits DatePicker
    End Class

    Public Class RadListBox
        Inherits ListBox
    End Class

    Public Class RadTabItem
        Inherits TabItem
    End Class

    Public Delegate Sub RadSelectionChangedEventHandler(sender As Object, e As RadSelectionChangedEventArgs)

    Public Class RadSelectionChangedEventArgs
        Inherits SelectionChangedEventArgs

        Public Sub New(id As RoutedEvent, removedItems As IList, addedItems As IList)
            MyBase.New(id, removedItems, addedItems)
        End Sub
    End Class

    ''' <summary>Tab control whose own SelectionChanged carries RadSelectionChangedEventArgs.</summary>
    Public Class RadTabControl
        Inherits TabControl

        Public Shared Shadows ReadOnly SelectionChangedEvent As RoutedEvent = EventManager.RegisterRoutedEvent("SelectionChanged",
            RoutingStrategy.Bubble, GetType(RadSelectionChangedEventHandler), GetType(RadTabControl))

        Public Shadows Custom Event SelectionChanged As RadSelectionChangedEventHandler
            AddHandler(value As RadSelectionChangedEventHandler)
                [AddHandler](SelectionChangedEvent, value)
            End AddHandler
            RemoveHandler(value As RadSelectionChangedEventHandler)
                [RemoveHandler](SelectionChangedEvent, value)
            End RemoveHandler
            RaiseEvent(sender As Object, e As RadSelectionChangedEventArgs)
                [RaiseEvent](e)
            End RaiseEvent
        End Event

        Protected Overrides Sub OnSelectionChanged(e As SelectionChangedEventArgs)
            MyBase.OnSelectionChanged(e)
            [RaiseEvent](New RadSelectionChangedEventArgs(SelectionChangedEvent, e.RemovedItems, e.AddedItems))
        End Sub
    End Class

    ''' <summary>Tree view that also raises SelectionChanged when its selected item changes, with Telerik's bindable
    ''' SelectedItem (WPF's is read-only); it follows the clicked item, setting it from code selects no item.</summary>
    Public Class RadTreeView
        Inherits TreeView

        Public Shared Shadows ReadOnly SelectedItemProperty As DependencyProperty = DependencyProperty.Register("SelectedItem", GetType(Object), GetType(RadTreeView))

        Public Event SelectionChanged As SelectionChangedEventHandler

        Public Shadows Property SelectedItem As Object
            Get
                Return GetValue(SelectedItemProperty)
            End Get
            Set(value As Object)
                SetValue(SelectedItemProperty, value)
            End Set
        End Property

        Protected Overrides Sub OnSelectedItemChanged(e As RoutedPropertyChangedEventArgs(Of Object))
            MyBase.OnSelectedItemChanged(e)
            SetCurrentValue(SelectedItemProperty, e.NewValue)
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(Selector.SelectionChangedEvent,
                If(e.OldValue Is Nothing, New Object() {}, New Object() {e.OldValue}), If(e.NewValue Is Nothing, New Object() {}, New Object() {e.NewValue})))
        End Sub
    End Class

    Public Class RadBusyIndicator
        Inherits ContentControl

        ''' <summary>
        ''' Only the cursor changes here, to Wait while busy and back to the default after; unlike
        ''' Telerik's indicator, no busy overlay is drawn over the content and the content still
        ''' takes input.
        ''' </summary>
        Public Shared ReadOnly IsBusyProperty As DependencyProperty = DependencyProperty.Register("IsBusy", GetType(Boolean), GetType(RadBusyIndicator),
            New PropertyMetadata(False, Sub(d, e) CType(d, RadBusyIndicator).Cursor = If(CBool(e.NewValue), Input.Cursors.Wait, Nothing)))

        Public Property IsBusy As Boolean
            Get
                Return CBool(GetValue(IsBusyProperty))
            End Get
            Set(value As Boolean)
                SetValue(IsBusyProperty, value)
            End Set
        End Property
    End Class

    Public Class RadRangeBaseValueChangedEventArgs
        Inherits RoutedEventArgs

        Public Sub New(oldValue As Double?, newValue As Double?)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub

        Public ReadOnly Property OldValue As Double?
        Public ReadOnly Property NewValue As Double?
    End Class

    ''' <summary>Number box: a text box whose text is the Value, rounded to NumberDecimalDigits and kept at Minimum or above.</summary>
    Public Class RadNumericUpDown
        Inherits TextBox

        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(Double?), GetType(RadNumericUpDown),
            New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf OnValuePropertyChanged))

        Public Property Minimum As Double = Double.MinValue
        Public Property NumberDecimalDigits As Integer = 2

        Public Event ValueChanged As EventHandler(Of RadRangeBaseValueChangedEventArgs)

        Public Property Value As Double?
            Get
                Return CType(GetValue(ValueProperty), Double?)
            End Get
            Set(value As Double?)
                SetValue(ValueProperty, value)
            End Set
        End Property

        Private Shared Sub OnValuePropertyChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
            Dim lRadNumericUpDown = CType(d, RadNumericUpDown)
            Dim lNewValue = CType(e.NewValue, Double?)
            lRadNumericUpDown.Text = If(lNewValue.HasValue, lNewValue.Value.ToString("F" & lRadNumericUpDown.NumberDecimalDigits), String.Empty)
            lRadNumericUpDown.OnValueChanged(New RadRangeBaseValueChangedEventArgs(CType(e.OldValue, Double?), lNewValue))
        End Sub

        Protected Overridable Sub OnValueChanged(e As RadRangeBaseValueChangedEventArgs)
            RaiseEvent ValueChanged(Me, e)
        End Sub

        ''' <summary>
        ''' Text becomes a Value only here, on losing focus; there are no spin buttons and no
        ''' Maximum, and Minimum limits only typed text, unlike Telerik's control, which coerces
        ''' every Value into its range. Example: with Minimum 0 and 2 digits, typed -5.678 rounds to
        ''' -5.68 and is raised to 0.
        ''' </summary>
        Protected Overrides Sub OnLostFocus(e As RoutedEventArgs)
            MyBase.OnLostFocus(e)
            Dim lValue As Double
            If Double.TryParse(Text, lValue) Then
                Value = Math.Max(Minimum, Math.Round(lValue, NumberDecimalDigits))
            Else
                Text = If(Value.HasValue, Value.Value.ToString("F" & NumberDecimalDigits), String.Empty)
            End If
        End Sub
    End Class

    ''' <summary>Viewer of PDF documents; the stand-in keeps the DocumentSource it is given and renders none.</summary>
    Public Class RadPdfViewer
        Inherits ContentControl

        Public Property DocumentSource As Telerik.Windows.Documents.Fixed.PdfDocumentSource
    End Class

    ''' <summary>Bool to Visibility: True shows, False collapses.</summary>
    Public Class BooleanToVisibilityConverter
        Implements IValueConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
            Return If(TypeOf value Is Boolean AndAlso CBool(value), Visibility.Visible, Visibility.Collapsed)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return TypeOf value Is Visibility AndAlso CType(value, Visibility) = Visibility.Visible
        End Function
    End Class

    ''' <summary>Holds the resource manager Telerik's controls read their own texts from.</summary>
    Public Class LocalizationManager
        Public Shared Property UseDynamicLocalization As Boolean
        Public Shared Property Manager As New LocalizationManager
        Public Property ResourceManager As System.Resources.ResourceManager
    End Class

    ''' <summary>Attached theme name; the stand-in keeps the WPF look.</summary>
    Public Class StyleManager
        Public Shared ReadOnly ThemeProperty As DependencyProperty = DependencyProperty.RegisterAttached("Theme", GetType(String), GetType(StyleManager))

        Public Shared Sub SetTheme(element As DependencyObject, value As String)
            element.SetValue(ThemeProperty, value)
        End Sub
    End Class

    ''' <summary>Colours of the Fluent theme.</summary>
    Public Class FluentPalette
        ''' <summary>
        ''' Colours set here are only stored; unlike Telerik's palette, they change no brush,
        ''' because no Fluent theme is applied.
        ''' </summary>
        Public Shared ReadOnly Property Palette As New FluentPalette
        Public Property AccentColor As Color
        Public Property AccentPressedColor As Color
        Public Property AccentMouseOverColor As Color
        Public Property AccentFocusedColor As Color
        Public Property FocusThickness As Thickness
    End Class

    Public Module ParentOfTypeExtensions
        ''' <summary>The nearest visual ancestor of type T, or Nothing.</summary>
        <Runtime.CompilerServices.Extension>
        Public Function GetVisualParent(Of T As DependencyObject)(element As DependencyObject) As T
            Dim lParent = VisualTreeHelper.GetParent(element)
            While lParent IsNot Nothing AndAlso Not TypeOf lParent Is T
                lParent = VisualTreeHelper.GetParent(lParent)
            End While
            Return CType(lParent, T)
        End Function
    End Module

End Namespace

Namespace Telerik.Windows.Controls.MaterialControls
    Public Class ThemeEffectsHelper
        Public Shared Property IsAcrylicEnabled As Boolean
    End Class
End Namespace

Namespace Telerik.Windows.Controls

    ''' <summary>Grid on a WPF DataGrid, with Telerik's grid events raised at the DataGrid's matching points.</summary>
    Public Class RadGridView
        Inherits DataGrid

        Public Property ShowGroupPanel As Boolean
        Public Property ShowColumnFooters As Boolean

        Public Shadows Event SelectedCellsChanged As EventHandler(Of GridView.GridViewSelectedCellsChangedEventArgs)
        Public Event Deleting As EventHandler(Of GridViewDeletingEventArgs)
        Public Event CellEditEnded As EventHandler(Of GridViewCellEditEndedEventArgs)
        Public Event ElementExportingToDocument As EventHandler(Of GridViewElementExportingToDocumentEventArgs)

        ''' <summary>Reads the items source anew.</summary>
        Public Sub Rebind()
            Items.Refresh()
        End Sub

        Protected Overrides Sub OnSelectedCellsChanged(e As SelectedCellsChangedEventArgs)
            MyBase.OnSelectedCellsChanged(e)
            ' The arguments are empty here, unlike Telerik's, which carry the added and removed
            ' cells, so handlers get the selection only from the grid itself.
            RaiseEvent SelectedCellsChanged(Me, New GridView.GridViewSelectedCellsChangedEventArgs)
        End Sub

        Protected Overrides Sub OnExecutedDelete(e As Input.ExecutedRoutedEventArgs)
            Dim lGridViewDeletingEventArgs As New GridViewDeletingEventArgs(SelectedItems.Cast(Of Object).ToList)
            RaiseEvent Deleting(Me, lGridViewDeletingEventArgs)
            If Not lGridViewDeletingEventArgs.Cancel Then MyBase.OnExecutedDelete(e)
        End Sub

        Protected Overrides Sub OnCellEditEnding(e As DataGridCellEditEndingEventArgs)
            MyBase.OnCellEditEnding(e)
            If Not e.Cancel AndAlso e.EditAction = DataGridEditAction.Commit Then
                ' Raised only for a committed edit, after the commit has run (BeginInvoke queues
                ' it), and with empty arguments; Telerik's also fires on a cancelled edit and
                ' carries the cell, the old and new data and the edit action.
                Dispatcher.BeginInvoke(Sub() RaiseEvent CellEditEnded(Me, New GridViewCellEditEndedEventArgs))
            End If
        End Sub
    End Class

    ''' <summary>Column showing DataMemberBinding as text unless a CellTemplate is given; IsVisible shows or collapses it.</summary>
    <Markup.RuntimeNameProperty("Name")>
    Public Class GridViewDataColumn
        Inherits DataGridTemplateColumn

        Public Shared ReadOnly IsVisibleProperty As DependencyProperty = DependencyProperty.Register("IsVisible", GetType(Boolean), GetType(GridViewDataColumn),
            New PropertyMetadata(True, Sub(d, e) CType(d, GridViewDataColumn).Visibility = If(CBool(e.NewValue), Visibility.Visible, Visibility.Collapsed)))

        Public Property Name As String
        Public Property Tag As Object
        Public Property Footer As Object
        Public Property DataMemberBinding As BindingBase

        Public Property IsVisible As Boolean
            Get
                Return CBool(GetValue(IsVisibleProperty))
            End Get
            Set(value As Boolean)
                SetValue(IsVisibleProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' DataMemberBinding here only fills the cell's TextBlock, and its TextBox while editing;
        ''' unlike Telerik's column, it sets no sort or filter member, so the grid does not sort
        ''' this column by it, and Footer is never shown.
        ''' </summary>
        Protected Overrides Function GenerateElement(cell As DataGridCell, dataItem As Object) As FrameworkElement
            If CellTemplate IsNot Nothing OrElse DataMemberBinding Is Nothing Then Return MyBase.GenerateElement(cell, dataItem)
            Dim lTextBlock As New TextBlock
            lTextBlock.SetBinding(TextBlock.TextProperty, DataMemberBinding)
            Return lTextBlock
        End Function

        Protected Overrides Function GenerateEditingElement(cell As DataGridCell, dataItem As Object) As FrameworkElement
            If CellEditingTemplate IsNot Nothing OrElse DataMemberBinding Is Nothing Then Return MyBase.GenerateEditingElement(cell, dataItem)
            Dim lTextBox As New TextBox
            lTextBox.SetBinding(TextBox.TextProperty, DataMemberBinding)
            Return lTextBox
        End Function
    End Class

    Public Class GridViewDeletingEventArgs
        Inherits ComponentModel.CancelEventArgs

        Public Sub New(items As IEnumerable(Of Object))
            Me.Items = items
        End Sub

        Public ReadOnly Property Items As IEnumerable(Of Object)
    End Class

    Public Class GridViewCellEditEndedEventArgs
        Inherits EventArgs
    End Class

    Public Enum ExportElement
        Cell
    End Enum

    Public Class GridViewElementExportingToDocumentEventArgs
        Inherits EventArgs

        Public Property Element As ExportElement
    End Class

    Public Class GridViewCellExportingEventArgs
        Inherits GridViewElementExportingToDocumentEventArgs

        Public Property Column As DataGridColumn
        Public Property DataContext As Object
        Public Property Value As Object
        Public Property VisualParameters As Object
    End Class

    Public Class GridViewDocumentExportOptions
        Public Property ShowColumnFooters As Boolean
        Public Property ShowColumnHeaders As Boolean
        Public Property ShowGroupFooters As Boolean
        Public Property AutoFitColumnsWidth As Boolean
        Public Property Culture As Globalization.CultureInfo
    End Class

    Public Module GridViewDataControlExportExtensions
        ''' <summary>Stand-in: the spreadsheet export is Telerik's document processing, which is not here.</summary>
        Public Sub ExportToXlsx(grid As RadGridView, stream As IO.Stream, options As GridViewDocumentExportOptions)
            Throw New NotSupportedException("Telerik stand-in: no xlsx export")
        End Sub
    End Module

End Namespace

Namespace Telerik.Windows.Controls.GridView

    Public Class GridViewSelectedCellsChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class GridViewDocumentVisualExportParameters
        Public Property Style As CellSelectionStyle
    End Class

    Public Class CellSelectionStyle
        Public Property Format As Telerik.Windows.Documents.Spreadsheet.Model.CellValueFormat
    End Class

End Namespace

Namespace Telerik.Windows.Documents.Spreadsheet.Model

    Public Class CellValueFormat
        Public Sub New(formatString As String)
        End Sub
    End Class

End Namespace

Namespace Telerik.Windows.Documents.Fixed

    ''' <summary>A PDF document for RadPdfViewer.DocumentSource: keeps the stream it is made from.</summary>
    Public Class PdfDocumentSource

        Private ReadOnly fldStream As IO.Stream

        Public Sub New(pStream As IO.Stream)
            ' The stream is only kept and never read, unlike Telerik's PdfDocumentSource, which
            ' loads the document from it.
            fldStream = pStream
        End Sub
    End Class

End Namespace
