' Handles price-request files, message and news retrieval, status-bar updates and service setup. A
' price request is a tab-separated text file at PriceRequestFileLocation whose data lines are
' turned into "ShortCode-Name" keys and priced through CalculatePriceForArticleNameCollObs. The
' priced items are then either written to a text file the user picks or added to the active
' shopping cart. Messages are rebuilt into the shared TMessageCollObs and narrowed by the shared
' filter fields. Option Compare Text makes the = and Select Case string comparisons below ignore
' case.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Threading

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "Methods"
    ''' <summary>
    ''' Lets the user save a copy of the bundled template wiusetemplate.xltx from the application
    ''' folder. The dialog reopens until it is cancelled or returns a name ending in ".xltx".
    ''' Returns 0 after a copy or a cancel, and -1 if anything throws.
    ''' </summary>
    Public Function DownloadPriceRequestTemplate() As Int16
        ' Works as a checkpoint marker: each step overwrites it and the catch block stores it in
        ' TLog.Position, so "?.?" means the failure came before the first checkpoint.
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16

        Try
            LMethodVersionNumber = "1.0"

            Dim LDialogResult As System.Windows.Forms.DialogResult
            Dim LDialog As New System.Windows.Forms.SaveFileDialog
            LDialog.CheckPathExists = False
            LDialog.CreatePrompt = False
            LDialog.DefaultExt = "xltx"
            LDialog.Filter = "Excel Template|*.xltx"
            LDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            LDialog.OverwritePrompt = True

            Do
                LMethodVersionNumber = "1.1"
                LDialogResult = LDialog.ShowDialog()

                ' Any other dialog result, such as Cancel, leaves the loop without copying.
                If LDialogResult = Forms.DialogResult.OK OrElse LDialogResult = Forms.DialogResult.Yes Then
                    LMethodVersionNumber = "1.2"

                    ' An empty name or a wrong extension shows a message and loops back to the
                    ' dialog. EndsWith is a framework call that Option Compare Text does not
                    ' affect, so the extension check is case-sensitive.
                    If LDialog.FileName = String.Empty Then
                        MessageBox.Show(My.Resources.Filename_cannot_be_empty)
                    ElseIf Not LDialog.FileName.EndsWith(".xltx") Then
                        MessageBox.Show(My.Resources.File_must_be_a_text_file_xltx)
                    Else
                        LMethodVersionNumber = "1.3"
                        ' File.Copy without the overwrite argument throws if the target exists,
                        ' even after the dialog's overwrite prompt was accepted; that exception is
                        ' logged and -1 is returned.
                        System.IO.File.Copy(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "wiusetemplate.xltx"), LDialog.FileName)
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop

        Catch ex As Exception
            ' Logging pattern shared by the catch blocks below. UniqueLocation identifies this
            ' exact catch site, and FriendlyCode takes Result as it stood before the failure.
            ' Result becomes -1 only after it has been copied.
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{911E3749-D187-421D-842B-C4FA00FA8431}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Prices every data line of the price-request file and writes the results as a tab-separated
    ''' text file at a path the user chooses. The input always comes from PriceRequestFileLocation;
    ''' the dialog only picks the output file. Lines are mapped to keys using the company's
    ''' INFORMEXCONV transaction types and priced in one CalculatePriceForArticleNameCollObs call.
    ''' One row is then written per returned cart item. Returns that call's result, or -1 on an
    ''' exception.
    ''' </summary>
    Public Function SendPriceRequest() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16

        Dim LLinesColl As List(Of String)
        Dim LSplitLine() As String
        Dim LPath As String
        Dim LDialogResult As System.Windows.Forms.DialogResult
        Dim LDialog As System.Windows.Forms.SaveFileDialog
        Dim LArticleTNumberText As String
        Dim LQuantity As Integer
        Dim LTransType As TARTTransType = Nothing
        Dim LTransTypeColl As TARTTRANSCollObsType = Nothing
        Dim LTShoppingCartItemCollObs As TShoppingCartItemCollObsType
        Dim LArticleNameColl As ObservableCollection(Of String)
        Dim LArticleName As String

        Try
            LMethodVersionNumber = "1.0"

            LArticleNameColl = New ObservableCollection(Of String)
            LTShoppingCartItemCollObs = New TShoppingCartItemCollObsType

            LDialog = New System.Windows.Forms.SaveFileDialog
            LDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            LDialog.Filter = "text files|*.txt"

            LTransTypeColl = New TARTTRANSCollObsType
            ' The transaction types are fetched before the dialog opens, so a service failure is
            ' logged even if the user would have cancelled.
            LTransTypeColl.FillType(Thrift03Client.GetARTTransCollByType(Me.TRELCompa.fldRELUid, "INFORMEXCONV"))

            LDialogResult = LDialog.ShowDialog()

            If LDialogResult = Forms.DialogResult.OK OrElse LDialogResult = Forms.DialogResult.Yes Then
                LPath = LDialog.FileName

                ' RemoveAt(0) drops the header row. An empty file makes it throw
                ' ArgumentOutOfRangeException, which ends in the catch block.
                LLinesColl = System.IO.File.ReadAllLines(Me.PriceRequestFileLocation).ToList()
                LLinesColl.RemoveAt(0)
                For Each LLine In LLinesColl
                    LLine = LLine.Trim
                    ' Each data line needs at least three tab-separated fields: type code, article
                    ' name and quantity. Fewer fields throw IndexOutOfRangeException, and a
                    ' non-numeric quantity fails its implicit conversion to Integer.
                    LSplitLine = LLine.Split(vbTab)
                    LArticleTNumberText = LSplitLine(0)
                    LArticleName = LSplitLine(1)
                    LQuantity = LSplitLine(2)

                    ' Code is compared with =, which ignores case under Option Compare Text. First
                    ' throws InvalidOperationException when no type matches, so one unknown code
                    ' ends the whole request in the catch block.
                    LTransType = LTransTypeColl.First(Function(o) o.Code = LArticleTNumberText)

                    If LTransType IsNot Nothing Then
                        ' Uppercases the name and strips every character outside A-Z and 0-9, for
                        ' example " ab-12/3 " becomes "AB123".
                        LArticleName = System.Text.RegularExpressions.Regex.Replace(LArticleName.Trim.ToUpper(), "[^a-zA-Z0-9]", "")

                        ' FI names are left-padded with zeros to 13 characters, and if the last
                        ' character is not numeric the character at index 2 is replaced by K. For
                        ' example, "12345A" pads to "000000012345A" and becomes "00K000012345A".
                        ' Longer names are not shortened.
                        If LTransType.ShortCode.ToUpper = "FI" Then
                            LArticleName = LArticleName.PadLeft(13, "0")

                            If IsNumeric(LArticleName.Last) = False Then
                                LArticleName = LArticleName.Remove(2, 1).Insert(2, "K")
                            End If
                        ElseIf LTransType.ShortCode.ToUpper = "ME" Then
                            ' ME names that start with a digit get an "A" prefix, so "123" becomes
                            ' "A123". A name that is empty after cleaning throws here, because
                            ' index 0 does not exist.
                            If IsNumeric(LArticleName(0)) Then
                                LArticleName = LArticleName.Insert(0, "A")
                            End If
                        ElseIf LTransType.ShortCode.ToUpper = "IV" Then
                            ' IV names lose their leading zeros, so "00450" becomes "450"; an
                            ' all-zero name becomes empty.
                            If LArticleName.StartsWith("0") Then
                                LArticleName = LArticleName.TrimStart("0")
                            End If
                        End If

                        ' The key keeps ShortCode in its stored case, for example
                        ' "FI-00K000012345A". Other ShortCodes pass the cleaned name through
                        ' unchanged.
                        Dim LCombined As String = String.Format("{0}-{1}", LTransType.ShortCode, LArticleName)
                        LArticleNameColl.Add(LCombined)
                    End If
                Next

                ' Fills LTShoppingCartItemCollObs, which the output loop reads; any non-zero
                ' result skips writing the file.
                Result = CalculatePriceForArticleNameCollObs(LArticleNameColl, False, False, LTShoppingCartItemCollObs)
                If Result = 0 Then
                    LMethodVersionNumber = "1.4"
                    Dim lStringBuilder As New Text.StringBuilder
                    LMethodVersionNumber = "1.5"

                    ' Header row. The values appended per item below must stay in this column
                    ' order.
                    lStringBuilder.Append("Article name")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Description")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Gross price")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Discount")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Purchase price")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Scrap value")
                    lStringBuilder.Append(vbTab)
                    lStringBuilder.Append("Quantity")
                    lStringBuilder.AppendLine()


                    LMethodVersionNumber = "1.6"
                    Dim lIndex As Integer = 0
                    ' Items are matched to input lines by position: the nth cart item takes its
                    ' quantity from the nth data line of LLinesColl. The output therefore relies
                    ' on items coming back in line order.
                    For Each lItem In LTShoppingCartItemCollObs
                        LQuantity = LLinesColl(lIndex).Split(vbTab)(2)
                        lStringBuilder.Append(lItem.TArticle.Name)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(lItem.TArticle.Description2)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(lItem.TArticle.SalesPriceText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(lItem.TArticle.DiscountText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(lItem.TArticle.PurchasePriceText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(lItem.TArticle.ScrapValueText)
                        lStringBuilder.Append(vbTab)
                        lStringBuilder.Append(LQuantity)
                        lStringBuilder.AppendLine()


                        lIndex += 1
                    Next
                    LMethodVersionNumber = "1.7"
                    ' WriteAllText creates the chosen file or replaces its contents.
                    System.IO.File.WriteAllText(LDialog.FileName, lStringBuilder.ToString)
                    LMethodVersionNumber = "1.8"

                End If
            End If
            ' The success message depends only on Result being 0 at this point.
            If Result = 0 Then
                UpdateStatusBarMessage(My.Resources.Price_request_successful, ENUMS.TStatusBarMessageTypeEnum.Info)
            End If
        Catch ex As Exception
            ' If writing the file fails, FriendlyCode records the pricing result that was already
            ' held in Result.
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{36FF1C9F-3B38-4314-B6DC-361CC2D96ABE}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try

        Return Result
    End Function


    ''' <summary>
    ''' Adds the price-request file's articles to the active shopping cart. Lines are cleaned and
    ''' keyed as in SendPriceRequest, and a cart is chosen first when none is active or its search
    ''' method is not ArticleName. Quantities from the file are copied onto the priced items before
    ''' AddToShoppingCart. More than 1000 data lines are refused with a message, and Result stays 0.
    ''' </summary>
    Public Function AddPriceRequestToCart() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16

        Dim LLinesColl As List(Of String)
        Dim LSplitLine() As String

        Dim LArticleTNumberText As String
        ' Declared as Short here, so a quantity above 32767 overflows in the conversion and ends
        ' in the catch block.
        Dim LQuantity As Short


        Dim LTransType As TARTTransType = Nothing
        Dim LTransTypeColl As TARTTRANSCollObsType = Nothing
        Dim LTShoppingCartItemCollObs As TShoppingCartItemCollObsType
        Dim LArticleNameColl As ObservableCollection(Of String)
        Dim LArticleName As String

        Try
            LMethodVersionNumber = "1.0"

            LArticleNameColl = New ObservableCollection(Of String)
            LTShoppingCartItemCollObs = New TShoppingCartItemCollObsType

            ' Uses the same file and header handling as SendPriceRequest, including the exception
            ' when the file is empty.
            LLinesColl = System.IO.File.ReadAllLines(Me.PriceRequestFileLocation).ToList()
            LLinesColl.RemoveAt(0)

            ' The limit counts data lines after the header is removed, so a file of 1001 lines
            ' (1000 items) is still accepted.
            If LLinesColl.Count <= 1000 Then
                ' Must be set before the cart check below, which compares the active cart's search
                ' method with it.
                LastTSearchMethod = ENUMS.TSearchMethodEnum.ArticleName

                LTransTypeColl = New TARTTRANSCollObsType
                LTransTypeColl.FillType(Thrift03Client.GetARTTransCollByType(Me.TRELCompa.fldRELUid, "INFORMEXCONV"))
                LMethodVersionNumber = "1.1"

                For Each LLine In LLinesColl
                    LLine = LLine.Trim
                    LSplitLine = LLine.Split(vbTab)
                    LArticleTNumberText = LSplitLine(0)
                    LArticleName = LSplitLine(1)
                    LQuantity = LSplitLine(2)

                    LArticleName = System.Text.RegularExpressions.Regex.Replace(LArticleName, "[^a-zA-Z0-9]", "").ToUpper
                    LTransType = LTransTypeColl.First(Function(o) o.Code = LArticleTNumberText)

                    If LTransType IsNot Nothing Then
                        LArticleName = System.Text.RegularExpressions.Regex.Replace(LArticleName.Trim.ToUpper(), "[^a-zA-Z0-9]", "")

                        If LTransType.ShortCode.ToUpper = "FI" Then
                            LArticleName = LArticleName.PadLeft(13, "0")

                            If IsNumeric(LArticleName.Last) = False Then
                                LArticleName = LArticleName.Remove(2, 1).Insert(2, "K")
                            End If
                        ElseIf LTransType.ShortCode.ToUpper = "ME" Then
                            If IsNumeric(LArticleName(0)) Then
                                LArticleName = LArticleName.Insert(0, "A")
                            End If
                        ElseIf LTransType.ShortCode.ToUpper = "IV" Then
                            If LArticleName.StartsWith("0") Then
                                LArticleName = LArticleName.TrimStart("0")
                            End If
                        End If

                        Dim LCombined As String = String.Format("{0}-{1}", LTransType.ShortCode, LArticleName)
                        LArticleNameColl.Add(LCombined)
                    End If
                Next


                ' Selects a cart when none is active or the active one uses another search method.
                ' A non-zero result from the selection skips pricing and adding.
                If IsNothing(TShoppingCartActive) OrElse TShoppingCartActive.TSearchMethod <> LastTSearchMethod Then
                    LMethodVersionNumber = "2.1"
                    Result = SelectShoppingCartToActivate()
                End If
                If Result = 0 Then
                    ' Reads IsRenleTorOrder from the active cart, so a cart must be active by this
                    ' point.
                    Result = CalculatePriceForArticleNameCollObs(LArticleNameColl, False, TShoppingCartActive.IsRenleTorOrder, LTShoppingCartItemCollObs)

                    If Result = 0 Then
                        ' Quantities are copied only when the item count equals the data-line
                        ' count. Otherwise the items keep whatever quantities the pricing call
                        ' gave them, and they are still added.
                        If LTShoppingCartItemCollObs.Count = LLinesColl.Count Then
                            For LIndex = 0 To LTShoppingCartItemCollObs.Count - 1
                                LQuantity = LLinesColl(LIndex).Trim.Split(vbTab)(2)
                                LTShoppingCartItemCollObs(LIndex).Quantity = LQuantity
                            Next
                        End If
                        ' AddToShoppingCart's result becomes this method's result.
                        Result = AddToShoppingCart(LTShoppingCartItemCollObs)
                    End If
                End If
            Else
                MessageBox.Show(My.Resources.Shopping_carts_can_t_have_more)
            End If

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{459C1D42-25E4-4EC3-9CEF-962653AD7DF3}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try

        Return Result
    End Function


    ''' <summary>
    ''' Rebuilds TMessageCollObs and narrows it according to TMessageFilterSearchBy. ByMonth keeps
    ''' messages whose type is in MessageFilterTypeColl and that were sent in the same year and
    ''' month as MessageFilterSelectedMonth, oldest first. ByName keeps those whose title contains
    ''' MessageSearchTerm, ignoring case; the shortest titles come first, and among equal lengths
    ''' the newest comes first. Any other mode keeps everything.
    ''' </summary>
    Public Function GetMessages() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16
        Dim LTMessageCollObs As IEnumerable(Of TMessageType)

        Try
            LMethodVersionNumber = "1.0"

            LMethodVersionNumber = "1.1"
            ' Replaces TMessageCollObs before filtering, so each call filters a fresh list instead
            ' of narrowing the previous result again.
            GetNewMessagesFromServer()

            Select Case TMessageFilterSearchBy
                Case ENUMS.TFilterSearchByEnum.ByMonth
                    LMethodVersionNumber = "2.1"
                    ' Year and month are both compared, so a message sent in March of another year
                    ' does not match a selected March.
                    LTMessageCollObs = From lMessage As TMessageType In TMessageCollObs
                             Where MessageFilterTypeColl.Contains(lMessage.TMessageType) AndAlso
                                   lMessage.SentDateTime.Year.Equals(MessageFilterSelectedMonth.Year) AndAlso
                                   lMessage.SentDateTime.Month.Equals(MessageFilterSelectedMonth.Month)
                             Order By lMessage.SentDateTime

                Case ENUMS.TFilterSearchByEnum.ByName
                    LMethodVersionNumber = "2.2"
                    ' Uppercasing both sides makes the match case-insensitive; a Nothing Title or
                    ' search term throws NullReferenceException. Sorting by Title.Length ranks
                    ' "New message1" ahead of "New message12" when searching for "message1".
                    LTMessageCollObs = From lMessage As TMessageType In TMessageCollObs
                             Where MessageFilterTypeColl.Contains(lMessage.TMessageType) AndAlso
                                   lMessage.Title.ToUpper.Contains(MessageSearchTerm.ToUpper)
                             Order By lMessage.Title.Length, lMessage.SentDateTime Descending

                Case Else
                    LMethodVersionNumber = "2.3"
                    ' With no filter, the sequence is passed on unchanged.
                    LTMessageCollObs = TMessageCollObs

            End Select

            LMethodVersionNumber = "1.2"
            ' The queries are deferred and read TMessageCollObs through Me. They are passed to the
            ' constructor before the field is reassigned.
            TMessageCollObs = New TMessageCollObsType(LTMessageCollObs)
            LMethodVersionNumber = "1.3"

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{BF8EC53B-9D77-4A8F-A81A-63E1B10C4042}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Replaces TMessageCollObs with 26 newly built messages with Ids 0 to 25. Each is dated 5 days
    ''' before the previous one, and its type follows Index Mod 3: 0 is PriceUpdate, 1 is
    ''' ProgramInfo and 2 is Other. For example, Index 4 gives Title "New message4", sent 20 days
    ''' ago, of type ProgramInfo, and Index 25 is 125 days old.
    ''' </summary>
    Private Function GetNewMessagesFromServer() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16

        ' Reset before the Try, so the old list is gone even if building fails partway.
        TMessageCollObs = New TMessageCollObsType

        Try
            LMethodVersionNumber = "1.0"
            Dim LTMessage As TMessageType

            For Index = 0 To 25
                LTMessage = New TMessageType
                LTMessage.Id = Index
                LTMessage.Title = "New message" & Index
                LTMessage.Message = "Lorem ipsum dolor sit amet, consectetuer adipiscing elit. Aenean commodo ligula eget dolor. Aenean massa. Cum sociis natoque penatibus et magnis dis parturient montes, nascetur ridiculus mus. Donec quam felis, ultricies nec, pellentesque eu, pretium quis, sem." &
                                    "Nulla consequat massa quis enim. Donec pede justo, fringilla vel, aliquet nec, vulputate eget, arcu." &
                                    "In enim justo, rhoncus ut, imperdiet a, venenatis vitae, justo." &
                                    "Nullam dictum felis eu pede mollis pretium. Integer tincidunt. Cras dapibu" & Index
                ' Now is the local clock, so all dates move with each call.
                LTMessage.SentDateTime = Now.AddDays(-5 * Index)

                Select Case Index Mod 3
                    Case 0
                        LTMessage.TMessageType = ENUMS.TMessageTypeEnum.PriceUpdate
                    Case 1
                        LTMessage.TMessageType = ENUMS.TMessageTypeEnum.ProgramInfo
                    Case 2
                        LTMessage.TMessageType = ENUMS.TMessageTypeEnum.Other
                End Select

                TMessageCollObs.Add(LTMessage)
            Next

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{464D9B18-BF55-4911-B920-5355777DD5F2}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Serialises TMessageCollObs as indented XML to Messages.xml, in a Messages folder under the
    ''' application-data folder and Application.ApplicationName. There is no Catch, so failures such
    ''' as a missing folder reach the caller. Result is never assigned, so the method returns 0 when
    ''' it completes.
    ''' </summary>
    Private Function WriteMessages() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16
        Dim lPath As String = String.Empty
        Dim LXmlWriterSettings As Xml.XmlWriterSettings = Nothing
        Dim LXmlWriter As Xml.XmlWriter = Nothing
        Dim LXmlSerializer As System.Xml.Serialization.XmlSerializer = Nothing

        Try
            lPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName, "Messages")
            LMethodVersionNumber = "1.0"
            LXmlWriterSettings = New Xml.XmlWriterSettings
            LXmlWriterSettings.Indent = True
            LMethodVersionNumber = "1.1"

            LXmlWriter = Xml.XmlWriter.Create(System.IO.Path.Combine(lPath, "Messages.xml"), LXmlWriterSettings)
            ' The serializer is built from the collection's runtime type.
            LXmlSerializer = New System.Xml.Serialization.XmlSerializer(TMessageCollObs.GetType)
            LMethodVersionNumber = "1.2"
            LXmlSerializer.Serialize(LXmlWriter, TMessageCollObs)

            LMethodVersionNumber = "1.3"
        Finally
            ' The Finally block flushes and releases the file whether or not serialisation
            ' succeeded, so a failed write can leave a partial file.
            If LXmlWriter IsNot Nothing Then
                LXmlWriter.Flush()
                LXmlWriter.Dispose()
                LXmlWriter.Close()
            End If
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Fetches the news text for the company and the selected language's IETF tag into NewsMessage.
    ''' On failure the error is logged, NewsMessage keeps its previous value and -1 is returned.
    ''' </summary>
    Public Function GetNews() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Short

        Try
            Try
                LMethodVersionNumber = "1.0"
                NewsMessage = Thrift03Client.WIU00_GetNews(Me.TRELCompa.fldRELUid, Me.SelectedLanguage.IetfLanguageTag)
                LMethodVersionNumber = "1.1"

            Catch ex As Exception
                TLog = New TLogType
                TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
                TLog.ClassName = Me.GetType.FullName
                TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
                TLog.Exception = ex
                TLog.UniqueLocation = New Guid("{17057F84-B145-42F0-BDF0-5699F6D12750}")
                TLog.FriendlyCode = Result
                TLog.Message = "Exception occurred"
                TLog.Position = LMethodVersionNumber
                TLogCollObs.Add(TLog)
                Result = -1
            End Try

        Finally

        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Lets the UI thread catch up on pending work. Invoke runs an empty delegate synchronously at
    ''' Background priority, which the dispatcher reaches only after higher-priority items such as
    ''' layout, rendering and input. Changes made just before the call, like a new status-bar text,
    ''' are therefore drawn before it returns.
    ''' </summary>
    Public Shared Sub DoEvents()
        Dim lDispatcher As System.Windows.Threading.Dispatcher = Application.Current.Dispatcher

        lDispatcher.Invoke(System.Windows.Threading.DispatcherPriority.Background,
                           New Action(Sub()
                                          Dim lEmptyFunction = Function() CShort(0)
                                          lEmptyFunction.Invoke()
                                      End Sub))
    End Sub

    ''' <summary>
    ''' Update the status bar on the main page with a message, and optionally for a certain duration
    ''' </summary>
    Public Sub UpdateStatusBarMessage(ByVal pStatusBarText As String, ByVal pTStatusBarMessageType As ENUMS.TStatusBarMessageTypeEnum, Optional ByVal pDisplayDurationSeconds As Double = 0)
        Dim Result As Int16
        Dim LMethodVersionNumber As String = "?.?"

        Try
            LMethodVersionNumber = "1.0"
            ' A duration of 0 sets the text directly, and it stays until replaced. Any other
            ' duration starts StatusBarProcess with that interval, then calls this method again
            ' without a duration to set the text. DispatcherTimer_Tick handles the
            ' StatusBarProcess tag by stopping the timer and showing Ready, so passing 3 shows the
            ' message for about 3 seconds.
            If pDisplayDurationSeconds = 0 Then
                LMethodVersionNumber = "1.1"
                Me.TStatusBarMessageType = pTStatusBarMessageType
                Me.StatusBarMessage = pStatusBarText
                LMethodVersionNumber = "1.2"
            Else
                LMethodVersionNumber = "2.1"
                Me.StatusBarProcess.Interval = TimeSpan.FromSeconds(pDisplayDurationSeconds)
                Me.StatusBarProcess.Start()
                Me.UpdateStatusBarMessage(pStatusBarText, pTStatusBarMessageType)
                LMethodVersionNumber = "2.3"
            End If

            ' In the timed path this runs twice: once inside the inner call and once here.
            DoEvents()

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{3BEAB3F3-AA07-4E94-95AF-DF4AD50C0F20}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try
    End Sub

    ''' <summary>
    ''' Queues ExitFrameOperation with lFrame at the given priority on the current thread's
    ''' dispatcher. If Me.Dispatcher belongs to this thread and the operation has not completed, the
    ''' operation is aborted, so it does not run. Exceptions from the check or the abort are
    ''' ignored.
    ''' </summary>
    Public Sub WaitForPriority(ByVal priority As DispatcherPriority)
        Dim lFrame As New DispatcherFrame()
        Dim lOperation As DispatcherOperation = System.Windows.Threading.Dispatcher.CurrentDispatcher.BeginInvoke(priority, New DispatcherOperationCallback(AddressOf ExitFrameOperation), lFrame)
        Try
            If Me.Dispatcher.CheckAccess() = True Then
                If lOperation.Status <> DispatcherOperationStatus.Completed Then
                    lOperation.Abort()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens Guide\TestFunction.pdf under the application folder with the program the shell
    ''' associates with the file. A missing file or no associated program throws, which is logged
    ''' and returns -1.
    ''' </summary>
    Public Function OpenGuide() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16

        Try
            LMethodVersionNumber = "1.0"
            System.Diagnostics.Process.Start(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Guide", "TestFunction.pdf"))
            LMethodVersionNumber = "1.1"

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{4CC7A56F-6E7E-4CB5-A0C7-D2D02A16CF1E}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Setting Continue to False on the passed DispatcherFrame makes a Dispatcher.PushFrame loop
    ''' for that frame return. DirectCast throws if obj is not a DispatcherFrame.
    ''' </summary>
    Private Function ExitFrameOperation(ByVal obj As Object) As Object
        DirectCast(obj, DispatcherFrame).Continue = False
        Return Nothing
    End Function

    ''' <summary>
    ''' Connects the service client in dependency order: an HTTP transport for
    ''' Thrift03HttpClientUri, a binary protocol over that transport, the opened transport, and
    ''' finally Thrift03Client over the protocol. Position shows how far setup got on failure, and
    ''' fields set before the failure keep their new values.
    ''' </summary>
    Private Function InitializeThrift() As Int16
        Dim LMethodVersionNumber As String = "?.?"
        Dim Result As Int16

        Try
            LMethodVersionNumber = "1.0"
            ' A malformed Thrift03HttpClientUri throws UriFormatException here, before any field
            ' is replaced.
            Me.Thrift03HttpClient = New Thrift.Transport.THttpClient(New Uri(Me.Thrift03HttpClientUri))

            LMethodVersionNumber = "1.1"
            Me.Thrift03Protocol = New Thrift.Protocol.TBinaryProtocol(Me.Thrift03HttpClient)

            LMethodVersionNumber = "1.2"
            Me.Thrift03HttpClient.Open()

            LMethodVersionNumber = "1.3"
            Me.Thrift03Client = New BTRF03ServiceSL.Client(Me.Thrift03Protocol)

            LMethodVersionNumber = "1.4"

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{285AC6FE-010C-4F4C-886E-32DECB41C3F9}")
            TLog.FriendlyCode = Result
            TLog.Message = "Exception occurred"
            TLog.Position = LMethodVersionNumber
            TLogCollObs.Add(TLog)
            Result = -1
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Ends the process at once with exit code -1, whichever thread calls it.
    ''' </summary>
    Private Sub CloseApplication()
        Environment.Exit(-1)
    End Sub

    ''' <summary>
    ''' Timer event handler.
    ''' </summary>
    Private Sub DispatcherTimer_Tick(sender As Object, e As EventArgs)
        Dim LMethodVersionNumber As String = "?.?"
        Dim LObjTag As String

        ' Tells timers apart by their Tag string, which Select Case matches case-insensitively.
        ' Each known timer is stopped first, so it fires once per Start. Unknown tags and senders
        ' that are not a DispatcherTimer are ignored.
        If TypeOf sender Is DispatcherTimer Then
            Dim timer As DispatcherTimer = CType(sender, DispatcherTimer)

            LObjTag = CStr(timer.Tag)
            Select Case LObjTag
                Case "StatusBarProcess"
                    timer.Stop()
                    UpdateStatusBarMessage(My.Resources.Ready, ENUMS.TStatusBarMessageTypeEnum.Info)
                Case "RequestSupplierStockProcess"
                    timer.Stop()
                    BeginRequestSupplierStock()
                Case "GetStockResultsProcess"
                    timer.Stop()
                    BeginGetStockResults()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns True at the first character of pString that Path.GetInvalidFileNameChars lists, so
    ''' "a/b.txt" returns True because of "/". An empty string returns False.
    ''' </summary>
    Private Function ContainsInvalidFileNameChars(ByVal pString As String) As Boolean
        Dim LInvalidFileNameChars() As Char = System.IO.Path.GetInvalidFileNameChars()

        For Each LInvalidChar As Char In LInvalidFileNameChars
            If pString.Contains(LInvalidChar) Then
                Return True
            End If
        Next

        Return False
    End Function

#End Region

End Class
