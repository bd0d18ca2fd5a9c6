' Event handlers for a Telerik RadWindow. They move focus when a tab is chosen and lay out
' toggle-button hotspots over a unit image. Hover and check state is kept in step between those
' hotspots and the rows of PBLMain.TRowUnitSelected.TRowCollObs, matched where a row's CodeOnImage
' equals the hotspot's Code. Picking a category in the tree view calls PBLMain.ListUnits, and
' window events keep PopupOver open, hidden and positioned in step with the window. Option Compare
' Text makes string comparisons in this file, such as the name tests in the Select Case blocks,
' ignore case.
Option Compare Text
Imports Telerik.Windows.Controls
Imports System.ServiceModel
Imports Telerik.Windows
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Threading
Imports System.Windows.Controls.Primitives
Imports Telerik.Windows.Controls.GridView
Imports TRF03_PriceComputerWrap
Imports System.Windows.Automation.Peers
Imports DaltaDex.YQService
Imports Telerik.Windows.Data
Partial Public Class k
   Inherits Telerik.Windows.Controls.RadWindow

   Private Sub RadTabControl_SelectionChanged(sender As Object, e As RadSelectionChangedEventArgs)
      Dim RadTabControl As RadTabControl = Nothing
      Dim SMachineCode = "?.?"
      Try
         SMachineCode = "1.0"
         If TypeOf sender Is RadTabControl Then
            RadTabControl = CType(sender, RadTabControl)
            ' Select Case True runs the first Case whose test is True, so only the branch for the
            ' selected tab runs; the model tab matches but does nothing.
            Select Case True
               Case CType(RadTabControl.SelectedItem, RadTabItem).Equals(RadTabItemArticleCode)
                  ' While no brand is set, focus goes to the brand combo box first; once a brand
                  ' exists, the name box's text is selected so typing replaces the last search.
                  If PBLMain.SearchTBrand Is Nothing = True Then
                     RadComboBoxBrand.Focus()
                  Else
                     RadWatermarkTextBoxArticleNameToSearch.SelectAll()
                     RadWatermarkTextBoxArticleNameToSearch.Focus()
                  End If
               Case CType(RadTabControl.SelectedItem, RadTabItem).Equals(RadTabItemModel)
               Case CType(RadTabControl.SelectedItem, RadTabItem).Equals(RadTabItemPriceRequest)
                  RadButtonDownloadPriceRequestTemplate.Focus()
               Case CType(RadTabControl.SelectedItem, RadTabItem).Equals(RadTabItemVIN)
                  RadWatermarkTextBoxVINToSearch.SelectAll()
                  RadWatermarkTextBoxVINToSearch.Focus()
            End Select
         End If
      Catch ex As Exception
      Finally
         ' Each handler's Finally clears any cursor override, whether the Try finished or its
         ' error was discarded by the empty Catch.
         Mouse.OverrideCursor = Nothing
      End Try
   End Sub

   Private Sub Image_SizeChanged(sender As Object, e As SizeChangedEventArgs)
      Dim Image As Image = Nothing
      Dim SMachineCode = "?.?"
      Try
         SMachineCode = "1.0"
         If TypeOf sender Is Image Then
            Image = CType(sender, Image)
            Select Case Image.Name
               Case "ImageUnit"
                  ' Each button's DataContext holds a hotspot rectangle in bitmap pixels, so it is
                  ' scaled by the ratio of displayed size to bitmap size; for example a 1000 px
                  ' wide bitmap shown 500 wide with X1=100 and X2=300 gives a button 100 wide with
                  ' a left margin of 50.
                  For Each ButtonImage As RadToggleButton In GridUnitImageButtons.Children
                     Dim TRowType = CType(ButtonImage.DataContext, YQService.TRowType)
                     ' Width and height are scaled on separate axes, so a stretched image still
                     ' gets matching hotspots; the top and left margins place the button, which
                     ' assumes the grid aligns its children to the top left.
                     ButtonImage.Width = e.NewSize.Width / PBLMain.TRowUnitSelected.ImageAsBitMap.PixelWidth * (TRowType.X2 - TRowType.X1)
                     ButtonImage.Height = e.NewSize.Height / PBLMain.TRowUnitSelected.ImageAsBitMap.PixelHeight * (TRowType.Y2 - TRowType.Y1)
                     ButtonImage.Margin = New System.Windows.Thickness(TRowType.X1 * e.NewSize.Width / PBLMain.TRowUnitSelected.ImageAsBitMap.PixelWidth, TRowType.Y1 * e.NewSize.Height / PBLMain.TRowUnitSelected.ImageAsBitMap.PixelHeight, 0.0#, 0.0#)
                  Next
            End Select
         End If
      Catch ex As Exception
      Finally
         Mouse.OverrideCursor = Nothing
      End Try
   End Sub

   Public Sub RadToggleButton_MouseEnter(sender As Object, e As MouseEventArgs)
      Dim RadToggleButton As RadToggleButton = Nothing
      Dim SMachineCode = "?.?"
      Try
         SMachineCode = "1.0"
         If TypeOf sender Is RadToggleButton Then
            RadToggleButton = CType(sender, RadToggleButton)
            Dim TRowType As YQService.TRowType
            Select Case RadToggleButton.Name
               Case "RadToggleButtonImageButton"
                  TRowType = CType(RadToggleButton.DataContext, YQService.TRowType)
                  ' The hover tint only goes on unchecked buttons, so a checked button keeps its
                  ' 0.6 opacity from RadToggleButton_Checked.
                  If TRowType.IsSelected = False Then
                     RadToggleButton.Opacity = 0.4
                  End If
                  ' Every row whose CodeOnImage matches is marked hovered, so one hotspot can
                  ' highlight several grid rows at once.
                  For i = 0 To PBLMain.TRowUnitSelected.TRowCollObs.Count - 1
                     If PBLMain.TRowUnitSelected.TRowCollObs(i).CodeOnImage = TRowType.Code Then
                        PBLMain.TRowUnitSelected.TRowCollObs(i).IsHovered = True
                     End If
                  Next
            End Select
         End If
      Catch ex As Exception
      Finally
         Mouse.OverrideCursor = Nothing
      End Try
   End Sub

   Public Sub RadToggleButton_MouseLeave(sender As Object, e As MouseEventArgs)
      Dim RadToggleButton As RadToggleButton = Nothing
      Dim SMachineCode = "?.?"
      Try
         SMachineCode = "1.0"
         If TypeOf sender Is RadToggleButton Then
            RadToggleButton = CType(sender, RadToggleButton)
            Dim TRowType As YQService.TRowType
            Select Case RadToggleButton.Name
               Case "RadToggleButtonImageButton"
                  TRowType = CType(RadToggleButton.DataContext, YQService.TRowType)
                  ' ClearValue returns opacity to the style or default value, not to a fixed
                  ' number, and it is skipped for checked buttons so they stay at 0.6.
                  If TRowType.IsSelected = False Then
                     RadToggleButton.ClearValue(UIElement.OpacityProperty)
                  End If
                  ' This undoes the hover flag on the same set of rows that
                  ' RadToggleButton_MouseEnter marked.
                  For Each TRowTypeLoop In PBLMain.TRowUnitSelected.TRowCollObs
                     If TRowTypeLoop.CodeOnImage = TRowType.Code Then
                        TRowTypeLoop.IsHovered = False
                     End If
                  Next
            End Select
         End If
      Catch ex As Exception
      Finally
         Mouse.OverrideCursor = Nothing
      End Try
   End Sub

   Public Sub RadToggleButton_Checked(sender As Object, e As RoutedEventArgs)
      Dim RadToggleButton As RadToggleButton = Nothing
      Dim SMachineCode = "?.?"
      Try
         SMachineCode = "1.0"
         If TypeOf sender Is RadToggleButton Then
            RadToggleButton = CType(sender, RadToggleButton)
            Dim TRowType As YQService.TRowType
            Select Case RadToggleButton.Name
               Case "RadToggleButtonImageButton"
                  TRowType = CType(RadToggleButton.DataContext, YQService.TRowType)
                  ' The hotspot row and each matching list row are marked selected; the grid
                  ' scrolls to each match in turn, so the last match found is the one left in
                  ' view.
                  TRowType.IsSelected = True
                  For Each TRowTypeLoop In PBLMain.TRowUnitSelected.TRowCollObs
                     If TRowTypeLoop.CodeOnImage = TRowType.Code Then
                        TRowTypeLoop.IsSelected = True
                        RadGridViewTRowCollObsDetails.ScrollIntoView(TRowTypeLoop)
                     End If
                  Next
                  ' Setting 0.6 after the hover tint of 0.4 makes a checked button look different
                  ' from one that is only hovered.
                  RadToggleButton.Opacity = 0.6
            End Select
         End If
      Catch ex As Exception
      Finally
         Mouse.OverrideCursor = Nothing
      End Try
   End Sub

   Public Sub RadToggleButton_Unchecked(sender As Object, e As RoutedEventArgs)
      Dim RadToggleButton As RadToggleButton = Nothing
      Dim SMachineCode = "?.?"
      Try
         SMachineCode = "1.0"
         If TypeOf sender Is RadToggleButton Then
            RadToggleButton = CType(sender, RadToggleButton)
            Dim TRowType As YQService.TRowType
            Select Case RadToggleButton.Name
               Case "RadToggleButtonImageButton"
                  TRowType = CType(RadToggleButton.DataContext, YQService.TRowType)
                  ' This mirrors RadToggleButton_Checked: it clears the selection on the hotspot
                  ' and its matching rows and drops the checked opacity.
                  TRowType.IsSelected = False
                  RadToggleButton.ClearValue(UIElement.OpacityProperty)
                  For Each TRowTypeLoop In PBLMain.TRowUnitSelected.TRowCollObs
                     If TRowTypeLoop.CodeOnImage = TRowType.Code Then
                        TRowTypeLoop.IsSelected = False
                     End If
                  Next
            End Select
         End If
      Catch ex As Exception
      Finally
         Mouse.OverrideCursor = Nothing
      End Try
   End Sub

   Private Sub RadTreeView_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs)
      Dim SMachineCode = "?.?"
      SMachineCode = "1.0"
      If TypeOf sender Is RadTreeView Then
         Dim RadTreeView As RadTreeView = CType(sender, RadTreeView)
         SMachineCode = "1.1"
         Select Case RadTreeView.Name
            Case "RadTreeViewTRowCollObsCategories"
               SMachineCode = "2.0"
               ' ListUnits returns a Short status; a result of 0 only moves the step marker, and
               ' no other result is handled here.
               Dim RResult As Short = PBLMain.ListUnits()
               If RResult = 0 Then
                  SMachineCode = "2.1"
               End If
         End Select
      End If
   End Sub

   Private Sub WINMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
      ' The popup is a separate top-level window, so it is opened when this window becomes active
      ' and closed in WINMain_Deactivated; otherwise it would float over other applications.
      If Me.PopupOver IsNot Nothing Then
         Me.PopupOver.IsOpen = True
      End If
   End Sub

   Private Sub WINMain_Deactivated(sender As Object, e As EventArgs) Handles Me.Deactivated
      If Me.PopupOver IsNot Nothing Then
         Me.PopupOver.IsOpen = False
      End If
   End Sub

   Private Sub WINMain_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
      If Me.PopupOver IsNot Nothing Then
         ' A WPF Popup does not follow its owner when the window moves, so its offset is changed
         ' by one and set back, which forces it to recompute its screen position without a visible
         ' shift.
         Dim SavedOffset As Double = Me.PopupOver.HorizontalOffset
         Me.PopupOver.HorizontalOffset = SavedOffset + 1
         Me.PopupOver.HorizontalOffset = SavedOffset
      End If
      'https://www.dreamincode.net/forums/topic/313579-attached-properties-between-windowsforms-and-wpf/
   End Sub

   Private Sub WINMain_WindowStateChanged(sender As Object, e As EventArgs) Handles Me.WindowStateChanged
      If Me.PopupOver IsNot Nothing Then
         ' The popup is hidden while the window is minimized and reopened for any other state; the
         ' same offset nudge then moves it to the window's new bounds after a maximize or restore.
         Me.PopupOver.IsOpen = Not (Me.WindowState = System.Windows.WindowState.Minimized)
         Dim SavedOffset As Double = Me.PopupOver.HorizontalOffset
         Me.PopupOver.HorizontalOffset = SavedOffset + 1
         Me.PopupOver.HorizontalOffset = SavedOffset
      End If
      'https://www.dreamincode.net/forums/topic/313579-attached-properties-between-windowsforms-and-wpf/
   End Sub

End Class
