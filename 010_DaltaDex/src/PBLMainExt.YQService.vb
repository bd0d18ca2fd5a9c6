' Fetches a vehicle's category tree, units and parts from a remote catalog web service, and prints
' the current view. ListCategories, ListUnits and ListDetailCollObsByUnit each build a caller
' string and sign it with the uppercase hex MD5 of that string followed by YQServiceSecretKey.
' Each sends it through ServiceWsClient.QueryDataLogin and deserializes the XML text in
' Body.return into TResponseType. All three read TRowFindVehicle; ListUnits also needs
' TRowCategorySelected and the parts request needs TRowUnitSelected, so categories come first,
' then units, then parts. Each returns 0, or on an exception logs it into TLogCollObs and returns
' -1. Option Compare Text makes every = between strings here case-insensitive, which affects the
' category and attribute matching.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Xml.Serialization
Imports DaltaDex.YQService

Partial Public Class PBLMainExt
    Inherits PBLMainBase

    ''' <summary>
    ''' Builds the category tree for TRowFindVehicle from one response whose rows are treated as a
    ''' flat list. Nesting is rebuilt here from ParentCategoryId. Returns 0, or -1 after logging.
    ''' </summary>
    Public Function ListCategories() As Int16
        Dim wProgramVersion As String = "?.?"
        Dim wFunctionReturnValue As Int16
        Dim wQueryDataLogin As QueryDataLogin = Nothing
        Dim wQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim wQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim wServiceWsClient As ServiceWsClient = Nothing
        Dim wCaller As String = String.Empty
        Dim wMD5 As MD5 = Nothing

        Dim wHashStringBytes As Byte()
        Dim wHash As String = String.Empty
        Dim wResponse As TResponseType = Nothing
        Dim wResponseSerializer As XmlSerializer = Nothing


        Try

            ' Cleared before any request, so after a failure callers see an empty list and no
            ' selection rather than the previous vehicle's categories.
            TRowCollObsCategories = New TRowCollObsType
            TRowCategorySelected = Nothing

            ' Keeps only ASCII letters and digits, then uppercases them: "wvw-zzz 1j" becomes
            ' "WVWZZZ1J".
            Me.SearchVIN = Regex.Replace(Me.SearchVIN, "[^a-zA-Z0-9]", "").ToUpper

            ' Create an instance of MD5 by using the `Create()` method.
            wMD5 = System.Security.Cryptography.MD5.Create()

            wServiceWsClient = New ServiceWsClient()
            wCaller = String.Format("ListCategories:Locale={0}|Catalog={1}|VehicleId={2}|CategoryId=-1|ssd={3}", Me.YQServiceLanguage, Me.TRowFindVehicle.Catalog, Me.TRowFindVehicle.VehicleId, Me.TRowFindVehicle.Ssd)
            ' MD5 runs over the UTF-8 bytes of the caller text followed by the secret key.
            ' BitConverter gives "0A-FF-…", and removing the dashes leaves 32 uppercase hex
            ' digits, so bytes 0A FF start the hash with "0AFF".
            wHashStringBytes = wMD5.ComputeHash(Encoding.UTF8.GetBytes(wCaller & Me.YQServiceSecretKey))
            wHash = BitConverter.ToString(wHashStringBytes).Replace("-", "")
            wQueryDataLoginBody = New QueryDataLoginBody(wCaller, Me.YQServiceLogin, wHash)
            wQueryDataLogin = New QueryDataLogin(wQueryDataLoginBody)

            wQueryDataLoginResponse = wServiceWsClient.QueryDataLogin(wQueryDataLogin)


            wResponseSerializer = New XmlSerializer(GetType(TResponseType))
            ' Marks that the service call has returned. A logged Position of "?.?" means the
            ' failure came while building or sending the request; "1.1" means it came during
            ' deserialization or later processing.
            wProgramVersion = "1.1"
            ' A reply that does not match TResponseType throws here and ends in the Catch with an
            ' empty category list.
            wResponse = DirectCast(wResponseSerializer.Deserialize(New StringReader(wQueryDataLoginResponse.Body.return)), TResponseType)

            TRowCollObsCategories = New TRowCollObsType

            ' Group by ParentCategoryId
            For Each wRow As TRowType In wResponse.TListCategories.TRowCollObs
                ' In VB a Nothing string equals String.Empty, so rows with no parent, an empty
                ' parent or parent "0" all become roots.
                If wRow.ParentCategoryId = String.Empty OrElse wRow.ParentCategoryId = CStr(0) Then
                    TRowCollObsCategories.Add(wRow)
                    ' Direct children are matched against the root's CategoryId. FillSubCategories
                    ' then replaces each child's own sublist and recurses, so a chain 1 → 5 → 9
                    ' ends with 9 under 5 under 1.
                    wRow.TRowCollObsSubCategories = New TRowCollObsType(wResponse.TListCategories.TRowCollObs.Where(Function(lItem) lItem.ParentCategoryId = wRow.CategoryId))

                    For Each li2 As TRowType In wRow.TRowCollObsSubCategories
                        ' The return value is not checked. A failure in one branch is logged
                        ' inside FillSubCategories, and the loop goes on with the next child.
                        Me.FillSubCategories(wResponse.TListCategories.TRowCollObs, li2)
                    Next


                End If
            Next

        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{B6499AB6-096D-409D-B05E-063A002F06A8}")
            ' Takes the value before it is set to -1, so the entry records 0.
            Me.TLog.FriendlyCode = wFunctionReturnValue
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = wProgramVersion
            Me.TLogCollObs.Add(Me.TLog)
            wFunctionReturnValue = -1

        Finally
            ' Close shuts the channel down gracefully. If it fails with a communication or timeout
            ' error, Abort tears the channel down instead.
            If wServiceWsClient IsNot Nothing Then
                Try
                    wServiceWsClient.Close()
                Catch exClose As System.ServiceModel.CommunicationException
                    wServiceWsClient.Abort()
                Catch exClose As TimeoutException
                    wServiceWsClient.Abort()
                End Try
            End If


            If wMD5 IsNot Nothing Then
                wMD5.Dispose()
            End If

        End Try

        Return wFunctionReturnValue
    End Function
    ''' <summary>
    ''' Recursively sets pTRow's subcategories to every row of pTRowCollObs whose ParentCategoryId
    ''' matches its CategoryId as text, then repeats for each child. Recursion ends only at rows
    ''' without children, so parent links in the list must not form a loop. Returns 0, or -1 after
    ''' logging if this level failed.
    ''' </summary>
    Public Function FillSubCategories(pTRowCollObs As YQService.TRowCollObsType, ByRef pTRow As YQService.TRowType) As Int16
        Dim wCategoryId As String
        Dim wProgramVersion As String = "?.?"
        Dim wFunctionReturnValue As Int16

        Try

            ' Converted once to a string, so the lambda compares text with text.
            wCategoryId = pTRow.CategoryId.ToString
            pTRow.TRowCollObsSubCategories = New TRowCollObsType(pTRowCollObs.Where(Function(lItem) lItem.ParentCategoryId = wCategoryId))

            If pTRow.TRowCollObsSubCategories IsNot Nothing AndAlso pTRow.TRowCollObsSubCategories.Count > 0 Then
                For Each wRow As TRowType In pTRow.TRowCollObsSubCategories
                    ' Each child's result is ignored, so one failing subtree leaves its siblings
                    ' filled and this call still returns 0.
                    Me.FillSubCategories(pTRowCollObs, wRow)
                Next
            End If

        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            ' Shares its location GUID with ListCategories and ListUnits, so MethodName is what
            ' tells these entries apart.
            Me.TLog.UniqueLocation = New Guid("{B6499AB6-096D-409D-B05E-063A002F06A8}")
            Me.TLog.FriendlyCode = wFunctionReturnValue
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = wProgramVersion
            Me.TLogCollObs.Add(Me.TLog)
            wFunctionReturnValue = -1

        Finally

        End Try

        Return wFunctionReturnValue

    End Function
    ''' <summary>
    ''' Loads the units of TRowCategorySelected once and keeps them in its TRowCollObs, so a later
    ''' call for the same category sends no request. A category whose stored list is empty is
    ''' fetched again on each call. With no category selected, only DoEvents runs and the result is
    ''' 0.
    ''' </summary>
    Public Function ListUnits() As Int16
        Dim wProgramVersion As String = "?.?"
        Dim wFunctionReturnValue As Int16
        Dim wQueryDataLogin As QueryDataLogin = Nothing
        Dim wQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim wQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim wServiceWsClient As ServiceWsClient = Nothing
        Dim wCaller As String = String.Empty
        Dim wMD5 As MD5 = Nothing

        Dim wHashStringBytes As Byte()
        Dim wHash As String = String.Empty
        Dim wResponse As TResponseType = Nothing
        Dim wResponseSerializer As XmlSerializer = Nothing

        Try

            If Me.TRowCategorySelected IsNot Nothing Then
                If Me.TRowCategorySelected.TRowCollObs Is Nothing OrElse Me.TRowCategorySelected.TRowCollObs.Count = 0 Then
                    Me.SearchVIN = Regex.Replace(Me.SearchVIN, "[^a-zA-Z0-9]", "").ToUpper

                    ' Create an instance of MD5 by using the `Create()` method.
                    wMD5 = System.Security.Cryptography.MD5.Create()

                    wServiceWsClient = New ServiceWsClient()
                    ' Unlike the category request, the ssd comes from the selected category rather
                    ' than TRowFindVehicle, and Localized=true is part of the signed text.
                    wCaller = String.Format("ListUnits:Locale={0}|Catalog={1}|VehicleId={2}|CategoryId={3}|ssd={4}|Localized=true", Me.YQServiceLanguage, Me.TRowFindVehicle.Catalog, Me.TRowFindVehicle.VehicleId, Me.TRowCategorySelected.CategoryId, Me.TRowCategorySelected.Ssd)
                    wHashStringBytes = wMD5.ComputeHash(Encoding.UTF8.GetBytes(wCaller & Me.YQServiceSecretKey))
                    wHash = BitConverter.ToString(wHashStringBytes).Replace("-", "")
                    wQueryDataLoginBody = New QueryDataLoginBody(wCaller, Me.YQServiceLogin, wHash)
                    wQueryDataLogin = New QueryDataLogin(wQueryDataLoginBody)

                    wQueryDataLoginResponse = wServiceWsClient.QueryDataLogin(wQueryDataLogin)

                    wResponseSerializer = New XmlSerializer(GetType(TResponseType))
                    wProgramVersion = "1.1"
                    wResponse = DirectCast(wResponseSerializer.Deserialize(New StringReader(wQueryDataLoginResponse.Body.return)), TResponseType)

                    ' If the response has no TListUnits, this access throws and the stored list
                    ' stays as it was.
                    Me.TRowCategorySelected.TRowCollObs = wResponse.TListUnits.TRowCollObs

                End If
            End If

            ' Runs whether or not a request was made.
            Me.DoEvents()

        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{B6499AB6-096D-409D-B05E-063A002F06A8}")
            Me.TLog.FriendlyCode = wFunctionReturnValue
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = wProgramVersion
            Me.TLogCollObs.Add(Me.TLog)
            wFunctionReturnValue = -1

        Finally
            If wServiceWsClient IsNot Nothing Then
                Try
                    wServiceWsClient.Close()
                Catch exClose As System.ServiceModel.CommunicationException
                    wServiceWsClient.Abort()
                Catch exClose As TimeoutException
                    wServiceWsClient.Abort()
                End Try
            End If


            If wMD5 IsNot Nothing Then
                wMD5.Dispose()
            End If

        End Try

        Return wFunctionReturnValue
    End Function
    ''' <summary>
    ''' Fetches the parts of TRowUnitSelected and derives OEM, Note and display Name from each row's
    ''' attributes. It drops rows carrying REPLPART, then fetches the unit's image map and rebuilds
    ''' one toggle button per kept image-map row in WINMain.GridUnitImageButtons. Both requests
    ''' share one client and one MD5 instance.
    ''' </summary>
    Public Function ListDetailCollObsByUnit() As Int16
        Dim wProgramVersion As String = "?.?"
        Dim wFunctionReturnValue As Int16
        Dim wQueryDataLogin As QueryDataLogin = Nothing
        Dim wQueryDataLoginBody As QueryDataLoginBody = Nothing
        Dim wQueryDataLoginResponse As QueryDataLoginResponse = Nothing
        Dim wServiceWsClient As ServiceWsClient = Nothing
        Dim wCaller As String = String.Empty
        Dim wMD5 As MD5 = Nothing

        Dim wHashStringBytes As Byte()
        Dim wHash As String = String.Empty
        Dim wResponse As TResponseType = Nothing
        Dim wResponseSerializer As XmlSerializer = Nothing

        Dim wOEM As String = String.Empty
        Dim wNote As String = String.Empty


        Try


            If Me.TRowUnitSelected IsNot Nothing Then

                ' Rows to drop are gathered here and removed after the loop, so the collection is
                ' not changed inside its own For Each.
                Dim wTRowCollObs As New ObservableCollection(Of YQService.TRowType)


                Me.SearchVIN = Regex.Replace(Me.SearchVIN, "[^a-zA-Z0-9]", "").ToUpper

                ' Create an instance of MD5 by using the `Create()` method.
                wMD5 = System.Security.Cryptography.MD5.Create()

                wServiceWsClient = New ServiceWsClient()
                wCaller = String.Format("ListDetailByUnit:Locale={0}|Catalog={1}|UnitId={2}|ssd={3}|Localized=true|WithLinks=true", Me.YQServiceLanguage, Me.TRowFindVehicle.Catalog, Me.TRowUnitSelected.UnitId, Me.TRowUnitSelected.Ssd)
                wHashStringBytes = wMD5.ComputeHash(Encoding.UTF8.GetBytes(wCaller & Me.YQServiceSecretKey))
                wHash = BitConverter.ToString(wHashStringBytes).Replace("-", "")
                wQueryDataLoginBody = New QueryDataLoginBody(wCaller, Me.YQServiceLogin, wHash)
                wQueryDataLogin = New QueryDataLogin(wQueryDataLoginBody)

                wQueryDataLoginResponse = wServiceWsClient.QueryDataLogin(wQueryDataLogin)


                wResponseSerializer = New XmlSerializer(GetType(TResponseType))
                wProgramVersion = "1.1"
                wResponse = DirectCast(wResponseSerializer.Deserialize(New StringReader(wQueryDataLoginResponse.Body.return)), TResponseType)

                ' Replaced before processing. If a later step throws, the unit keeps these rows
                ' while the image buttons still show the previous state.
                Me.TRowUnitSelected.TRowCollObs = wResponse.TListDetailsByUnit.TRowCollObs

                For Each wRow As TRowType In Me.TRowUnitSelected.TRowCollObs

                    Dim wMal As TAttributeType
                    ' Only the first attribute with a matching key is used. ToUpper together with
                    ' Option Compare Text makes the key match case-insensitive.
                    wMal = wRow.TAttributeCollObs.FirstOrDefault(Function(lItem) lItem.Key.ToUpper = "GM_PART_NUMBER")
                    If wMal IsNot Nothing Then
                        wRow.OEM = wMal.Value
                    End If

                    wMal = wRow.TAttributeCollObs.FirstOrDefault(Function(lItem) lItem.Key.ToUpper = "NOTE")
                    If wMal IsNot Nothing Then
                        ' NOTE, PARTSPEC and COMMENT1 each overwrite Note, so when several are
                        ' present the last one checked wins: COMMENT1, then PARTSPEC, then NOTE.
                        ' The part name is cut out before semicolons are trimmed, but spaces stay,
                        ' so Name "Bolt" with note "Bolt; M8x20;" gives " M8x20". An empty or
                        ' Nothing Name leaves the note text whole before the trim.
                        wRow.Note = If(String.IsNullOrEmpty(wRow.Name), wMal.Value, wMal.Value.Replace(wRow.Name, "")).Trim(";"c)
                    End If

                    wMal = wRow.TAttributeCollObs.FirstOrDefault(Function(lItem) lItem.Key.ToUpper = "PARTSPEC")
                    If wMal IsNot Nothing Then
                        wRow.Note = If(String.IsNullOrEmpty(wRow.Name), wMal.Value, wMal.Value.Replace(wRow.Name, "")).Trim(";"c)
                    End If

                    wMal = wRow.TAttributeCollObs.FirstOrDefault(Function(lItem) lItem.Key.ToUpper = "COMMENT1")
                    If wMal IsNot Nothing Then
                        wRow.Note = If(String.IsNullOrEmpty(wRow.Name), wMal.Value, wMal.Value.Replace(wRow.Name, "")).Trim(";"c)
                    End If


                    ' Runs after the note steps, which cut the plain Name out of the note text.
                    ' Appending first would put the suffix into Name, and that Replace would no
                    ' longer match. Name "Bolt" with POSITION "3" and SIDE "L" becomes "Bolt;
                    ' Position:3; Side:L".
                    wMal = wRow.TAttributeCollObs.FirstOrDefault(Function(lItem) lItem.Key.ToUpper = "POSITION")
                    If wMal IsNot Nothing Then
                        wRow.Name = $"{wRow.Name}; Position:{wMal.Value}"
                    End If

                    wMal = wRow.TAttributeCollObs.FirstOrDefault(Function(lItem) lItem.Key.ToUpper = "SIDE")
                    If wMal IsNot Nothing Then
                        wRow.Name = $"{wRow.Name}; Side:{wMal.Value}"
                    End If

                    wMal = wRow.TAttributeCollObs.FirstOrDefault(Function(lItem) lItem.Key.ToUpper = "REPLPART")
                    ' Any REPLPART key, whatever its value, marks the row for removal. The OEM,
                    ' Note and Name already set on it are discarded along with the row.
                    If wMal IsNot Nothing Then
                        wTRowCollObs.Add(wRow)
                    End If

                Next


                For Each wRow As TRowType In wTRowCollObs
                    Me.TRowUnitSelected.TRowCollObs.Remove(wRow)
                Next


                ' The second request reuses the open client and MD5 instance. This caller text has
                ' no Locale, and the hash is recomputed because the text changed.
                wCaller = String.Format("ListImageMapByUnit:Catalog={0}|UnitId={1}|ssd={2}|WithLinks=true", Me.TRowFindVehicle.Catalog, Me.TRowUnitSelected.UnitId, Me.TRowUnitSelected.Ssd)
                wHashStringBytes = wMD5.ComputeHash(Encoding.UTF8.GetBytes(wCaller & Me.YQServiceSecretKey))
                wHash = BitConverter.ToString(wHashStringBytes).Replace("-", "")
                wQueryDataLoginBody = New QueryDataLoginBody(wCaller, Me.YQServiceLogin, wHash)
                wQueryDataLogin = New QueryDataLogin(wQueryDataLoginBody)

                wQueryDataLoginResponse = wServiceWsClient.QueryDataLogin(wQueryDataLogin)


                wResponseSerializer = New XmlSerializer(GetType(TResponseType))
                wProgramVersion = "1.1"
                wResponse = DirectCast(wResponseSerializer.Deserialize(New StringReader(wQueryDataLoginResponse.Body.return)), TResponseType)


                ' Rebuilt from scratch on each call.
                Me.TRowCollObsImageMapByUnit = New TRowCollObsType

                For Each wRow As TRowType In wResponse.TListImageMapByUnit.TRowCollObs
                    ' Filtered after the REPLPART removal, so only image-map rows whose UnitId
                    ' matches a remaining part row are kept.
                    If Me.TRowUnitSelected.TRowCollObs.Any(Function(lItem) lItem.UnitId = wRow.UnitId) Then
                        Me.TRowCollObsImageMapByUnit.Add(wRow)
                    End If
                Next

                ' Old buttons are removed first, so the grid holds one button per kept image-map
                ' row.
                Me.WINMain.GridUnitImageButtons.Children.Clear()
                For Each wRow As TRowType In Me.TRowCollObsImageMapByUnit

                    Dim wRadToggleButtonImageButton As New Telerik.Windows.Controls.RadToggleButton
                    wRadToggleButtonImageButton.Name = "RadToggleButtonImageButton"
                    ' The row becomes the button's DataContext, so bindings in its style and code
                    ' that receives the button as sender can reach the row.
                    wRadToggleButtonImageButton.DataContext = wRow
                    AddHandler wRadToggleButtonImageButton.MouseEnter, New MouseEventHandler(AddressOf Me.WINMain.RadToggleButton_MouseEnter)
                    AddHandler wRadToggleButtonImageButton.MouseLeave, New MouseEventHandler(AddressOf Me.WINMain.RadToggleButton_MouseLeave)

                    AddHandler wRadToggleButtonImageButton.Checked, New RoutedEventHandler(AddressOf Me.WINMain.RadToggleButton_Checked)
                    AddHandler wRadToggleButtonImageButton.Unchecked, New RoutedEventHandler(AddressOf Me.WINMain.RadToggleButton_Unchecked)

                    wRadToggleButtonImageButton.Background = Brushes.Transparent
                    wRadToggleButtonImageButton.HorizontalAlignment = HorizontalAlignment.Left

                    ' SetResourceReference looks the style up the way DynamicResource does. It
                    ' resolves once the button is in the tree and follows later replacement of
                    ' that resource.
                    wRadToggleButtonImageButton.SetResourceReference(FrameworkElement.StyleProperty, "RadToggleButtonStyle1")
                    wRadToggleButtonImageButton.VerticalAlignment = VerticalAlignment.Top
                    Me.WINMain.GridUnitImageButtons.Children.Add(wRadToggleButtonImageButton)
                Next
            Else
                ' No unit selected: only the buttons are cleared, and the result stays 0.
                Me.WINMain.GridUnitImageButtons.Children.Clear()
            End If

        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{DDA4032A-B127-4BDF-9312-3B5CC6FE7498}")
            Me.TLog.FriendlyCode = wFunctionReturnValue
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = wProgramVersion
            Me.TLogCollObs.Add(Me.TLog)
            wFunctionReturnValue = -1

        Finally
            If wServiceWsClient IsNot Nothing Then
                Try
                    wServiceWsClient.Close()
                Catch exClose As System.ServiceModel.CommunicationException
                    wServiceWsClient.Abort()
                Catch exClose As TimeoutException
                    wServiceWsClient.Abort()
                End Try
            End If


            If wMD5 IsNot Nothing Then
                wMD5.Dispose()
            End If

        End Try

        Return wFunctionReturnValue
    End Function

    ''' <summary>
    ''' Lets the user pick a printer and optionally saves it as the default. It then prints a PNG
    ''' snapshot of GridContent, from its left edge to the right edge of ImageUnit, as one landscape
    ''' A4 page through PrintPage. Cancelling returns 0 without printing; a non-zero UpdateSettings
    ''' result skips printing and is returned.
    ''' </summary>
    Public Function PrintYQService() As Int16
        Dim wProgramVersion As String = "?.?"
        Dim wMemoryStream As MemoryStream = Nothing
        Dim wFunctionReturnValue As Int16

        Dim wHeightRenderTarget As Integer
        Dim wPngBitmapEncoder As System.Windows.Media.Imaging.PngBitmapEncoder


        Dim wPrintDocument As System.Drawing.Printing.PrintDocument = Nothing

        Try

            Dim wRenderTargetBitmap As System.Windows.Media.Imaging.RenderTargetBitmap
            Dim wWidthRenderTarget As Integer

            Dim wFrmSelectPrinter As New WINSelectPrinter
            wFrmSelectPrinter.Owner = Me.WINMain
            wFrmSelectPrinter.PrinterName = Me.DefaultPrinter
            wFrmSelectPrinter.ShowDialog()

            ' DialogResult is nullable, and GetValueOrDefault treats Nothing like a cancel.
            If wFrmSelectPrinter.DialogResult.GetValueOrDefault Then
                If wFrmSelectPrinter.SetAsDefaultPrinter Then
                    Me.DefaultPrinter = wFrmSelectPrinter.PrinterName
                    wFunctionReturnValue = Me.UpdateSettings
                End If

                ' Still 0 when the printer was not saved as the default, so printing goes ahead in
                ' that case.
                If wFunctionReturnValue = 0 Then


                    ' The expression reduces to ImageUnit's right edge in GridContent coordinates.
                    ' A grid 1200 wide with the image at X 100 and 800 wide gives 1200 - (1200 -
                    ' 900) = 900 pixels. CInt rounds halves to even.
                    wWidthRenderTarget = CInt(Me.WINMain.GridContent.ActualWidth - (Me.WINMain.GridContent.ActualWidth - (Me.WINMain.ImageUnit.TranslatePoint(New System.Windows.Point(0, 0), Me.WINMain.GridContent).X + Me.WINMain.ImageUnit.ActualWidth)))
                    wHeightRenderTarget = CInt(Me.WINMain.GridContent.ActualHeight)


                    ' Render draws GridContent from its own top-left, so the bitmap width crops it
                    ' on the right. Pbgra32 is the pixel format RenderTargetBitmap accepts.
                    wRenderTargetBitmap = New System.Windows.Media.Imaging.RenderTargetBitmap(wWidthRenderTarget, wHeightRenderTarget, 0, 0, System.Windows.Media.PixelFormats.Pbgra32)
                    wRenderTargetBitmap.Render(Me.WINMain.GridContent)

                    wPngBitmapEncoder = New System.Windows.Media.Imaging.PngBitmapEncoder()
                    wPngBitmapEncoder.Frames.Add(System.Windows.Media.Imaging.BitmapFrame.Create(wRenderTargetBitmap))

                    wMemoryStream = New MemoryStream()
                    wPngBitmapEncoder.Save(wMemoryStream)
                    ' Save leaves the stream positioned at its end, so a reader of
                    ' pvPrintPageStream must rewind it. After Finally disposes the stream, the
                    ' field still refers to it.
                    pvPrintPageStream = wMemoryStream

                    wPrintDocument = New System.Drawing.Printing.PrintDocument

                    wPrintDocument.DefaultPageSettings.Landscape = True
                    wPrintDocument.PrinterSettings.PrinterName = wFrmSelectPrinter.PrinterName
                    ' A new PaperSize whose RawKind is set to A4 on the next line, paired with
                    ' landscape orientation.
                    wPrintDocument.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize()

                    wPrintDocument.DefaultPageSettings.PaperSize.RawKind = CType(System.Drawing.Printing.PaperKind.A4, Integer)

                    AddHandler wPrintDocument.PrintPage, AddressOf Me.PrintPage
                    ' Print runs the job synchronously and raises PrintPage during the call, so
                    ' the stream is still open while pages are drawn.
                    wPrintDocument.Print()
                End If
            End If

        Catch ex As Exception
            Me.TLog = New TLogType
            Me.TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Me.TLog.ClassName = Me.GetType().FullName
            Me.TLog.MethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Me.TLog.Exception = ex
            Me.TLog.UniqueLocation = New Guid("{8D0CB974-6D1B-492E-BAB4-241F1C812857}")
            ' Holds UpdateSettings' result if that call ran before the failure, otherwise 0.
            Me.TLog.FriendlyCode = wFunctionReturnValue
            Me.TLog.Message = "Exception occurred"
            Me.TLog.Position = wProgramVersion
            Me.TLogCollObs.Add(Me.TLog)
            wFunctionReturnValue = -1

        Finally
            If wMemoryStream IsNot Nothing Then
                wMemoryStream.Dispose()
                wMemoryStream = Nothing
            End If

            If wPrintDocument IsNot Nothing Then
                wPrintDocument.Dispose()
                wPrintDocument = Nothing
            End If

        End Try

        Return wFunctionReturnValue
    End Function

End Class
