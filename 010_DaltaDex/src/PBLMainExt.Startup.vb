' Holds the main view model's startup sequence, its bound state and its shopping-cart edits. Most
' properties store a value and raise a change notification for bindings, and the file paths are
' built under the user's roaming application-data folder. New prepares the log objects and calls
' Constructor, which opens search mode, reads settings and sets the licence version;
' MainWindowLoadedActions then checks the licence, starts the local web server, loads the saved
' carts and starts two polling timers. Steps return an Int16 code in which 0 means success, and
' each step runs only while the code is still 0. The cart methods change TShoppingCartActive,
' recalculate its totals and save all carts through XmlTShoppingCartCollObsWrite.
Option Strict Off
Option Infer On

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Threading
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Threading

Imports Thrift.Transport
Imports Thrift.Protocol
Imports LyBAS01W
Imports Microsoft.Web.WebView2.Core
Imports System.Management
Imports System.Windows.Input

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region "PBLMain properties for YQService"
    ' =================================================================================================================
    ' Begin of section PBLMain properties for YQService
    ' =================================================================================================================
    Private pvSearchArticleCode As String = String.Empty

    ''' <summary>
    ''' Maps a string key to a Date. Constructor replaces it with an empty dictionary. Only
    ''' assigning a whole new dictionary raises a notification; adding or removing entries in the
    ''' current one does not.
    ''' </summary>
    Public Property ActiveStockRequestDict As Dictionary(Of String, Date)
        Get
            Return Me.pvActiveStockRequestDict
        End Get
        Set(value As Dictionary(Of String, Date))
            Me.pvActiveStockRequestDict = value
            Me.NotifyPropertyChanged("ActiveStockRequestDict")
        End Set
    End Property

    ''' <summary>
    ''' Constructor replaces this with an empty collection. The collection raises its own events for
    ''' adds and removes, and this setter's notification fires only when the whole collection is
    ''' replaced.
    ''' </summary>
    Public Property RequestSupplierStockArticleCollObs As ObservableCollection(Of String)
        Get
            Return Me.pvRequestSupplierStockArticleCollObs
        End Get
        Set(value As ObservableCollection(Of String))
            Me.pvRequestSupplierStockArticleCollObs = value
            Me.NotifyPropertyChanged("RequestSupplierStockArticleCollObs")
        End Set
    End Property


    Public Property Thrift03HttpClientUri As String = "https://gateway-nld-1.thriftly.io/<PRICING_ENDPOINT_ID>/"
    Public Property Thrift03Protocol As TBinaryProtocol
    Public Property Thrift03HttpClient As THttpClient
    ''' <summary>
    ''' This is the client GetImageOfSelectedArticle calls for image bytes. It must hold a client
    ''' before that method meets an article with an ImageUrl; otherwise the call throws and the
    ''' error is logged.
    ''' </summary>
    Private Property Thrift03Client As BTRF03ServiceSL.Client
    Public Property Thrift03HttpClientUriDownloadServer As String = "https://gateway-nld-1.thriftly.io/<DOWNLOAD_ENDPOINT_ID>/"

    ''' <summary>
    ''' Derived from TRowCategorySelected: it is True whenever a row is set. It has no backing
    ''' field, so bindings see a change only because the TRowCategorySelected setter also raises
    ''' IsCategorySelected and IsNotCategorySelected.
    ''' </summary>
    Public ReadOnly Property IsCategorySelected As Boolean
        Get
            Dim lResult As Boolean = False
            If Me.TRowCategorySelected IsNot Nothing Then
                lResult = True
            End If
            Return lResult
        End Get
    End Property

    Public ReadOnly Property IsNotCategorySelected As Boolean
        Get
            Return Not Me.IsCategorySelected
        End Get
    End Property

    ''' <summary>
    ''' Follows the same pattern as IsCategorySelected, driven by TRowUnitSelected, whose setter
    ''' raises both derived names.
    ''' </summary>
    Public ReadOnly Property IsUnitSelected As Boolean
        Get
            Dim lResult As Boolean = False
            If Me.TRowUnitSelected IsNot Nothing Then
                lResult = True
            End If
            Return lResult
        End Get
    End Property

    Public ReadOnly Property IsNotUnitSelected As Boolean
        Get
            Return Not Me.IsUnitSelected
        End Get
    End Property

    Public Property TRowFindVehicle As YQService.TRowType
        Get
            Return Me.pvTRowFindVehicle
        End Get
        Set(value As YQService.TRowType)
            Me.pvTRowFindVehicle = value
            Me.NotifyPropertyChanged("TRowFindVehicle")
        End Set
    End Property
    Public Property TRowCategorySelected As YQService.TRowType
        Get
            Return Me.pvTRowCategorySelected
        End Get
        Set(value As YQService.TRowType)
            ' The field is stored before the three notifications, so the derived getters already
            ' read the new row when bindings query them.
            Me.pvTRowCategorySelected = value
            Me.NotifyPropertyChanged("TRowCategorySelected")
            Me.NotifyPropertyChanged("IsCategorySelected")
            Me.NotifyPropertyChanged("IsNotCategorySelected")
        End Set
    End Property
    Public Property TRowCollObsCategories As YQService.TRowCollObsType
        Get
            Return Me.pvTRowCollObsCategories
        End Get
        Set(value As YQService.TRowCollObsType)
            Me.pvTRowCollObsCategories = value
            Me.NotifyPropertyChanged("TRowCollObsCategories")
        End Set
    End Property
    Public Property TRowCollObsImageMapByUnit As YQService.TRowCollObsType
        Get
            Return Me.pvTRowCollObsImageMapByUnit
        End Get
        Set(value As YQService.TRowCollObsType)
            Me.pvTRowCollObsImageMapByUnit = value
            Me.NotifyPropertyChanged("TRowCollObsImageMapByUnit")
        End Set
    End Property
    Public Property TRowUnitSelected As YQService.TRowType
        Get
            Return Me.pvTRowUnitSelected
        End Get
        Set(value As YQService.TRowType)
            Me.pvTRowUnitSelected = value
            Me.NotifyPropertyChanged("TRowUnitSelected")
            Me.NotifyPropertyChanged("IsUnitSelected")
            Me.NotifyPropertyChanged("IsNotUnitSelected")
        End Set
    End Property
    Public Property YQServiceLogin As String
        Get
            Return Me.pvYQServiceLogin
        End Get
        Set(value As String)
            Me.pvYQServiceLogin = value
            Me.NotifyPropertyChanged("YQServiceLogin")
        End Set
    End Property
    Public Property YQServiceSecretKey As String
        Get
            Return Me.pvYQServiceSecretKey
        End Get
        Set(value As String)
            Me.pvYQServiceSecretKey = value
            Me.NotifyPropertyChanged("YQServiceSecretKey")
        End Set
    End Property

    Public WithEvents WebServer As WebServer
    Private Property LocalHost As String
    Private Property LocalHostPort As Integer
    ''' <summary>
    ''' Recomputed on every read by joining the roaming application-data folder and
    ''' Application.ApplicationName. The licence, settings, logo and cart paths below all build on
    ''' it, and none of them is cached.
    ''' </summary>
    Public ReadOnly Property DirectoryPathApplicationData As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Application.ApplicationName)
        End Get
    End Property
    Public ReadOnly Property DirectoryPathLicense As String
        Get
            ' LicenseVersion is read on every call. With "6" the licence file becomes
            ' <AppData>\<ApplicationName>\Licenses/V6\AlroRex00L.LIC.
            Return Path.Combine(Me.DirectoryPathApplicationData, "Licenses/V" & Me.LicenseVersion)
        End Get
    End Property
    Public ReadOnly Property FilePathLicense As String
        Get
            Return Path.Combine(Me.DirectoryPathLicense(), "AlroRex00L.LIC")
        End Get
    End Property
    Public ReadOnly Property FilePathShopSettings As String
        Get
            Return Path.Combine(Me.DirectoryPathApplicationData(), "ShopSettings.xml")
        End Get
    End Property
    Public ReadOnly Property FilePathLogo As String
        Get
            Return Path.Combine(Me.DirectoryPathApplicationData(), "Logo.ico")
        End Get
    End Property
    Public ReadOnly Property FilePathShoppingCarts As String
        Get
            Return Path.Combine(Me.DirectoryPathApplicationData(), "shoppingcartsTest.xml")
        End Get
    End Property
    Public Property DefaultPrinter As String
        Get
            Return Me.pvDefaultPrinter
        End Get
        Set(ByVal value As String)
            Me.pvDefaultPrinter = value
            Me.NotifyPropertyChanged("DefaultPrinter")
        End Set
    End Property
    Public Property ActiveCurrency As String
        Get
            Return Me.pvActiveCurrency
        End Get
        Set(ByVal value As String)
            Me.pvActiveCurrency = value
            Me.NotifyPropertyChanged("ActiveCurrency")
        End Set
    End Property
    ''' <summary>
    ''' IsBusy and BusyMessage are independent: setting one does not notify or change the other.
    ''' </summary>
    Public Property IsBusy As Boolean
        Get
            Return Me.pvIsBusy
        End Get
        Set(value As Boolean)
            Me.pvIsBusy = value
            Me.NotifyPropertyChanged("IsBusy")
        End Set
    End Property


    Public Property BusyMessage As String
        Get
            Return Me.pvBusyMessage
        End Get
        Set(value As String)
            Me.pvBusyMessage = value
            Me.NotifyPropertyChanged("BusyMessage")
        End Set
    End Property

#End Region

#Region "Updater"
    ''' <summary>
    ''' Both are filled by MainWindowLoadedActions from the thread that runs it. They are Nothing
    ''' before that call, and they refer to the UI thread's context and dispatcher only if that
    ''' method runs on the UI thread.
    ''' </summary>
    Public Property SynchronizationContext As SynchronizationContext
    Public Property Dispatcher As Dispatcher
    ''' <summary>
    ''' Computed from Today on every read and never notified, so a binding keeps the old date after
    ''' midnight until it reads the property again.
    ''' </summary>
    Public ReadOnly Property CurrentDate As Date
        Get
            Return Today
        End Get
    End Property
    Public ReadOnly Property Tomorrow As Date
        Get
            Return Today.AddDays(1)
        End Get
    End Property

#End Region

#Region "Dependency Properties"
    'This part hold all dependency properties exposed by this view. The view as several elements with binding expression.
    'Normal binding is not available for those elements, so binding has to be done by direct assignment by the ViewModel.
    ' Therefore, all Dependency Properties are accessible by the ViewModel through the property WINMain.
    ' Take care of the design. Dependency Properties cannot be static. So you cannot address directly to a Dependency Property
    ' in the behind folder. You have to use WINMain.MyControl.Set/GetValue(Dependency.MyModuleVariable, Value)
    ' to read/write the desired value to/from the DP.
    'For the ViewModel, it is better to create non-dependency properties (with static tag). These ones have to be used
    ' like normal property. NotifyPropertyChanged has to be called in the set. Accessing also to WINMain.MyControl.Set/GetValue(Dependency.MyModuleVariable, Value)
    ' PLEASE RESPECT THAT RULE BECAUSE IT IS NOT 100% SAFE (THREAD SAFE) TO INVOKE DIRECTLY THE DP FROM VIEWMODEL
    Private Property WINMain As k

    ''' <summary>
    ''' Has no backing field: the value is read and written through WINMain with CommandsProperty.
    ''' WINMain must therefore be assigned, as Constructor does, before this property is used.
    ''' </summary>
    Public Property Commands As Commands.CustomCommands
        Get
            Return WINMain.GetValue(PBLMainExt.CommandsProperty)
        End Get
        Set(value As Commands.CustomCommands)
            WINMain.SetValue(PBLMainExt.CommandsProperty, value)
            NotifyPropertyChanged("Commands")
        End Set
    End Property
#End Region

#Region "INTIALIZE THE VIEW MODEL BASE"

    ''' <summary>
    ''' TLog and TLogCollObs are created before Constructor runs because Constructor's Catch adds
    ''' its entry to TLogCollObs. The code Constructor returns is not raised, so a failed start
    ''' leaves an object whose problems are recorded only in TLogCollObs.
    ''' </summary>
    Public Sub New(ByRef pWINMain As k)
        ' Das ergänzte Fenster wird an den Konstruktor übergeben.
        ' Dieser wird zurweiteren Initialisierung zum Constructor übertragen, wo die Initialisierung fortgesetzt werden kann.
        Dim lPosition As String = "?.?"
        lPosition = "1.0"
        TLog = New TLogType
        TLogCollObs = New TLogCollObsType
        lPosition = "1.1"

        Dim lFriendlyCode As Short = Constructor(pWINMain)

        If lFriendlyCode = 0 Then
            lPosition = "1.2"
        End If
    End Sub

    ''' <summary>
    ''' Runs the construction steps as a chain on lFriendlyCode. A non-zero result from OpenModus
    ''' skips the timer setup, ReadSettings and the licence version, and a failing ReadSettings
    ''' skips only the licence version.
    ''' </summary>
    Public Function Constructor(ByRef pWINMain As k) As Int16
        Dim lFriendlyCode As Int16
        Dim lPosition As String = "?.?"
        Try
            lPosition = "1.0"
            TShoppingCartCollObs = New TShoppingCartCollObsType
            TShoppingCartsInProcessDictionary = New Dictionary(Of Long, TShoppingCartType)
            TOrderedIdsCollObs = New ObservableCollection(Of Long)
            ' WINMain has to be in place before the Commands property is read or written, since
            ' that property stores its value through WINMain.
            WINMain = pWINMain
            ShowYuasaBatteries = True
            lPosition = "1.1"
            lFriendlyCode = OpenModus(ENUMS.TContentModusEnum.Search)
            If lFriendlyCode = 0 Then
                lPosition = "1.2"
                ' Only the Tag and the handler are set here; this method gives the timer no
                ' interval and does not start it. DispatcherTimer_Tick is shared with the two
                ' stock timers, and the Tag is what tells them apart.
                StatusBarProcess = New DispatcherTimer
                StatusBarProcess.Tag = "StatusBarProcess"
                AddHandler StatusBarProcess.Tick, AddressOf DispatcherTimer_Tick
            End If
            If lFriendlyCode = 0 Then
                lPosition = "1.3"
                lFriendlyCode = ReadSettings()
            End If
            If lFriendlyCode = 0 Then
                lPosition = "1.4"
                ' This value feeds DirectoryPathLicense and FilePathLicense. It is set only when
                ' ReadSettings returned 0.
                LicenseVersion = "6"
            End If
            ' These three are created whatever lFriendlyCode holds, so they exist even after a
            ' failed OpenModus or ReadSettings, as long as no exception was thrown earlier.
            TRELDOCARCollObs = New EXT.TRELDOCARCollObsExt
            Me.ActiveStockRequestDict = New Dictionary(Of String, Date)

            Me.RequestSupplierStockArticleCollObs = New ObservableCollection(Of String)

        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{B4FFAE2B-0BCB-44BE-A604-46B530D10D86}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            ' Callers compare the result with 0, so -1 and every other non-zero value count as
            ' failure.
            lFriendlyCode = -1
        End Try
        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' The licence check gates the whole startup. After it, lFriendlyCode chains the web server and
    ''' the cart load, and any non-zero result ends in CloseApplication. An exception here is not
    ''' logged to TLogCollObs; the user is shown the position reached and the application is closed.
    ''' </summary>
    Public Function MainWindowLoadedActions() As Int16
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16
        Try
            lPosition = "1.0"
            lFriendlyCode = ReadLicenseFile()

            If lFriendlyCode = 0 Then
                lPosition = "1.1"
                ' The startup cursor is cleared in Finally, so it is reset after success, failure
                ' and exception alike.
                Mouse.OverrideCursor = Cursors.AppStarting
                DocumentFilterSelectedStartDate = Today
                DocumentFilterSelectedEndDate = Today
                OrderOverviewFilterSelectedStartDate = Today
                OrderOverviewFilterSelectedEndDate = Today
                ' CurrentDispatcher returns the dispatcher of the calling thread and creates one
                ' if that thread has none. That is why this method has to run on the thread that
                ' owns the view.
                SynchronizationContext = SynchronizationContext.Current
                Dispatcher = Dispatcher.CurrentDispatcher
                BackgroundWorkerGetAlternatives = New BackgroundWorker
                BackgroundWorkerGetAlternatives.WorkerReportsProgress = True
                BackgroundWorkerGetAlternatives.WorkerSupportsCancellation = True
                BackgroundWorkerDownloadPricelist2 = New BackgroundWorker
                BackgroundWorkerDownloadPricelist2.WorkerReportsProgress = True
                BackgroundWorkerDownloadPricelist2.WorkerSupportsCancellation = True
                Me.IsNotEditingTShoppingCartActiveReference = True
                Me.IsValidTShoppingCartActiveNewReference = True
                Me.IsNotEditingTShoppingCartActiveWACSReference = True
                Me.IsValidTShoppingCartActiveNewWACSReference = True

                Me.MessageFilterTypeColl = New ObservableCollection(Of ENUMS.TMessageTypeEnum)


                Me.YQServiceLogin = "<YQSERVICE_LOGIN>"
                Me.YQServiceSecretKey = "<YQSERVICE_SECRET_KEY>"

                If lFriendlyCode = 0 Then
                    lPosition = "1.4"
                    ' Runs only after the licence check and the property setup above. A non-zero
                    ' result skips the cart load and the Ready message, and the application then
                    ' closes.
                    lFriendlyCode = StartWebServerOnEmptyLocalHostPort()
                End If
                If lFriendlyCode = 0 Then
                    lPosition = "1.7"
                    ' A read result of -1 is treated as a damaged cart file: the in-memory
                    ' collection is written back over it and the user is told. The write result
                    ' then replaces lFriendlyCode, so a read of -1 followed by a write of 0 lets
                    ' startup continue. Any other non-zero read code is kept and stops startup.
                    lFriendlyCode = XmlTShoppingCartCollObsRead()
                    If lFriendlyCode = -1 Then
                        lFriendlyCode = XmlTShoppingCartCollObsWrite()
                        MessageBox.Show(My.Resources.Your_shopping_carts_were_corru)
                    End If
                    If lFriendlyCode = 0 Then
                        ' The guard is needed because LINQ Max throws on an empty sequence. With
                        ' carts whose Ids are 3, 9 and 5, MaxShoppingCartId becomes 9.
                        If Me.TShoppingCartCollObs IsNot Nothing AndAlso Me.TShoppingCartCollObs.Count > 0 Then
                            Me.MaxShoppingCartId = Me.TShoppingCartCollObs.Max(Function(lItem) lItem.Id)
                        End If
                    End If
                End If

                If lFriendlyCode = 0 Then
                    lPosition = "1.11"
                    UpdateStatusBarMessage(My.Resources.Ready, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                Else
                    ' The message ends with the last position reached; for example, "1.7" means
                    ' the cart load failed.
                    MessageBox.Show(My.Resources.Unable_to_start_application & lPosition)
                End If
            Else
                MessageBox.Show(My.Resources.Can_t_run_without_a_valid_lice)
            End If
            If lFriendlyCode <> 0 Then
                CloseApplication()
            Else
                ' Each call overwrites lFriendlyCode, so only the GetNews result decides whether
                ' the two stock timers start and what the method returns.
                lFriendlyCode = CheckForNewVersion()
                lFriendlyCode = SetCurrentWiuseVersionForRELCompa()
                lFriendlyCode = GetNews()
            End If
            If lFriendlyCode = 0 Then
                lPosition = "1.2"
                ' Both stock timers tick every 5 seconds, start at once and share
                ' DispatcherTimer_Tick with the status-bar timer; their Tag values identify them.
                RequestSupplierStockProcess = New DispatcherTimer
                RequestSupplierStockProcess.Tag = "RequestSupplierStockProcess"
                RequestSupplierStockProcess.Interval = New TimeSpan(0, 0, 5) '-- every 5 seconds
                AddHandler RequestSupplierStockProcess.Tick, AddressOf DispatcherTimer_Tick
                RequestSupplierStockProcess.Start()

            End If
            If lFriendlyCode = 0 Then
                lPosition = "1.2"
                GetStockResultsProcess = New DispatcherTimer
                GetStockResultsProcess.Tag = "GetStockResultsProcess"
                GetStockResultsProcess.Interval = New TimeSpan(0, 0, 5) '-- every 5 seconds
                AddHandler GetStockResultsProcess.Tick, AddressOf DispatcherTimer_Tick
                GetStockResultsProcess.Start()
            End If

        Catch ex As Exception
            MessageBox.Show(My.Resources.Unable_to_start_application & lPosition)
            CloseApplication()
            lFriendlyCode = -1
        Finally
            Mouse.OverrideCursor = Nothing
        End Try
        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Replaces the article of a cart item with the chosen alternative, then recalculates totals
    ''' and saves all carts.
    ''' </summary>
    Public Function SwapWithAlternative(ByRef pTArticle As TArticleType, ByRef pTShoppingCartItem As TShoppingCartItemType) As Int16
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16
        Try
            lPosition = "1.0"
            ' If the chosen article has no alternatives yet, it receives a deep clone of the
            ' article it replaces. The replaced article therefore stays reachable from the new
            ' one, and later changes to the item do not alter that copy.
            If pTArticle.Alters Is Nothing OrElse pTArticle.Alters.Count = 0 Then
                lPosition = "2.1"
                pTArticle.Alters = New TArticleCollObsType
                pTArticle.Alters.Add(pTShoppingCartItem.TArticle.DeepClone)
                lPosition = "2.2"
            End If
            pTShoppingCartItem.TArticle = pTArticle
            ' Totals are recalculated on TShoppingCartActive, so the item is expected to belong to
            ' the active cart. The save writes every cart, not just this one.
            Me.TShoppingCartActive.CalculateTotalPrices()
            lPosition = "1.1"
            lFriendlyCode = Me.XmlTShoppingCartCollObsWrite()
            If lFriendlyCode = 0 Then
                lPosition = "1.2"
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{809F51FC-9D77-40C9-8AEA-F842AD875680}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lFriendlyCode = -1
        End Try
        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Sets ImageForText, ImageWebPageSource and the image flags for one article. Exceptions, for
    ''' example from a Name that is Nothing, are logged and the method returns -1.
    ''' </summary>
    Public Function GetImageOfSelectedArticle(pTArticle As TArticleType) As Int16
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16
        Dim lArray() As String = Nothing
        Dim lArticleName As String = String.Empty
        Dim lTImageStruct As New TImageStruct
        Try
            lPosition = "1.0"

            ' Only the part after the first dash is used: "ABC-1234-X" gives "1234". A name
            ' without a dash is used whole.
            lArray = pTArticle.Name.Split("-"c)
            lArticleName = If(lArray.Length > 1, lArray(1), pTArticle.Name)

            ' The caption uses the full article name, not the shortened part that the search query
            ' uses.
            Me.ImageForText = My.Resources.Image_for_article & pTArticle.Name

            ' With an ImageUrl, the page shows that URL and the image bytes are fetched
            ' through the pricing service. A non-zero return code switches to an image search
            ' built from Brand and the name part. For example, Brand "BRAND" and name
            ' "ABC-1234" give "...search?q=BRAND%201234&tbm=isch".
            If Not String.IsNullOrWhiteSpace(pTArticle.ImageUrl) Then
                lPosition = "1.1"
                Me.ImageWebPageSource = pTArticle.ImageUrl
                Me.HasImageToShow = True
                ' The call sends the active company's fldRELUid together with the URL.
                ' HasImageToShow is already True at this point, so the image panel is shown even
                ' when the byte fetch fails.
                lTImageStruct = Thrift03Client.GetImageFromUri(Me.TRELCompa.fldRELUid, pTArticle.ImageUrl)
                If lTImageStruct.TGLBReturnStruct.ReturnCode = 0 Then
                    Me.ImageByteArraySource = lTImageStruct.Image
                    Me.HasByteArrayImage = True
                Else
                    Me.HasNoByteArrayImage = True
                    Me.ImageWebPageSource = "https://www.google.com/search?q=" & Uri.EscapeDataString(pTArticle.Brand & " " & lArticleName) & "&tbm=isch"
                End If
                lPosition = "1.2"
            Else
                lPosition = "2.1"
                Me.ImageWebPageSource = "https://www.google.com/search?q=" & Uri.EscapeDataString(pTArticle.Brand & " " & lArticleName) & "&tbm=isch"
                Me.HasImageToShow = True
                Me.HasNoByteArrayImage = True
                lPosition = "2.3"
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{0B941F0F-DDFA-4EF8-9FB4-4512E85E2223}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lFriendlyCode = -1
        End Try
        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Removes the given items from the active cart by reference, then recalculates totals and
    ''' saves all carts. Nothing is removed from any other cart.
    ''' </summary>
    Public Function DeleteItemCollObsFromTShoppingCartActive(pTShoppingCartItemCollObs As TShoppingCartItemCollObsType) As Int16
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16
        Try
            lPosition = "1.0"
            For Each lTShoppingCartItem In pTShoppingCartItemCollObs
                Me.TShoppingCartActive.TShoppingCartItemCollObs.Remove(lTShoppingCartItem)
            Next
            lPosition = "1.1"
            Me.TShoppingCartActive.CalculateTotalPrices()
            lPosition = "1.2"
            lFriendlyCode = Me.XmlTShoppingCartCollObsWrite()
            If lFriendlyCode = 0 Then
                lPosition = "1.3"
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{A580F84F-8C51-43A0-A4DF-325754DBDE76}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lFriendlyCode = -1
        End Try
        Return lFriendlyCode
    End Function
    ''' <summary>
    ''' Totals are always recalculated, but the carts are saved only when the previous quantity was
    ''' non-zero. With pOldQuantity 0 the method returns 0 without writing anything.
    ''' </summary>
    Public Function TShoppingCartActiveItemQuantityChanged(ByVal pOldQuantity As Int16, pNewQuantity As Int16) As Int16
        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16
        Try
            lPosition = "1.0"
            Me.TShoppingCartActive.CalculateTotalPrices()
            lPosition = "1.1"
            If pOldQuantity <> 0 Then
                lFriendlyCode = Me.XmlTShoppingCartCollObsWrite()
                If lFriendlyCode = 0 Then
                    lPosition = "1.2"
                End If
            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{219A9B54-3B06-44EE-A582-B01E29BBA985}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lFriendlyCode = -1
        End Try
        Return lFriendlyCode
    End Function

    ''' <summary>
    ''' Appends items to the active cart, saves all carts, and starts background stock and
    ''' alternative lookups for the added article names.
    ''' </summary>
    Public Function AddToShoppingCart(pTShoppingCartItemCollObs As TShoppingCartItemCollObsType) As Int16

        Dim lPosition As String = "?.?"
        Dim lFriendlyCode As Int16
        Dim lGetAlternativesDoWorkEventArgs As GetAlternativesDoWorkEventArgs
        Dim lGetStockInformationDoWorkEventArgs As GetStockInformationDoWorkEventArgs
        Try
            lPosition = "1.0"
            lGetAlternativesDoWorkEventArgs = New GetAlternativesDoWorkEventArgs
            lGetStockInformationDoWorkEventArgs = New GetStockInformationDoWorkEventArgs
            lPosition = "1.1"
            ' A cart is chosen first when none is active or when the last search method differs
            ' from the active cart's. If neither holds, lFriendlyCode keeps its default of 0 and
            ' adding proceeds.
            If IsNothing(Me.TShoppingCartActive) OrElse Me.LastTSearchMethod <> Me.TShoppingCartActive.TSearchMethod Then
                lPosition = "2.1"
                lFriendlyCode = Me.SelectShoppingCartToActivate
            End If


            Dim lShoppingCartCountBefore As Integer
            Dim lShoppingCartCountAfter As Integer
            ' Despite its name, lShoppingCartCountAfter holds the number of items being added, not
            ' a total.
            If lFriendlyCode = 0 Then
                lShoppingCartCountBefore = Me.TShoppingCartActive.TShoppingCartItemCollObs.Count
                lShoppingCartCountAfter = pTShoppingCartItemCollObs.Count
            End If

            If lFriendlyCode = 0 Then
                ' The limit covers the existing and the new items together. A cart with 985 items
                ' accepts 15 more, since that makes exactly 1000; with 990 items the same 15 are
                ' refused, nothing is added, and the user is shown a message.
                If lShoppingCartCountBefore + lShoppingCartCountAfter <= 1000 Then '--to prevent malfunction of the app
                    lPosition = "1.2"
                    For Each lTShoppingCartItem In pTShoppingCartItemCollObs
                        ' Each new item's Id is one more than the current last item's Id, or 0 in
                        ' an empty cart. If the last Id is 7, two added items get 8 and 9. Because
                        ' Last is read again after every Add, the numbering stays sequential.
                        If Me.TShoppingCartActive.TShoppingCartItemCollObs.Count = 0 Then
                            lTShoppingCartItem.Id = 0
                        Else
                            lTShoppingCartItem.Id = Me.TShoppingCartActive.TShoppingCartItemCollObs.Last.Id + 1
                        End If
                        lPosition = "1.3"
                        Me.TShoppingCartActive.TShoppingCartItemCollObs.Add(lTShoppingCartItem)
                        lPosition = "1.4"
                        ' Only names with a purchase price above zero are sent for lookup, and
                        ' each name appears once even when several added items share it.
                        If lGetAlternativesDoWorkEventArgs.ArticleNames.Contains(lTShoppingCartItem.TArticle.Name) = False AndAlso lTShoppingCartItem.TArticle.PurchasePrice > 0 Then
                            lPosition = "3.1"
                            lGetAlternativesDoWorkEventArgs.ArticleNames.Add(lTShoppingCartItem.TArticle.Name)
                        End If

                        If lGetStockInformationDoWorkEventArgs.ArticleNames.Contains(lTShoppingCartItem.TArticle.Name) = False AndAlso lTShoppingCartItem.TArticle.PurchasePrice > 0 Then
                            lPosition = "3.1"
                            lGetStockInformationDoWorkEventArgs.ArticleNames.Add(lTShoppingCartItem.TArticle.Name)
                        End If
                    Next

                    ' If saving fails, the added items are removed again and the totals are
                    ' recalculated, so the cart returns to its previous contents. The Ids assigned
                    ' above stay on the item objects.
                    If lFriendlyCode = 0 Then
                        Me.TShoppingCartActive.CalculateTotalPrices()
                        lFriendlyCode = Me.XmlTShoppingCartCollObsWrite()
                        If lFriendlyCode = 0 Then
                            lPosition = "1.7"
                        Else
                            lPosition = "4.1"
                            For Each lTShoppingCartItem In pTShoppingCartItemCollObs
                                Me.TShoppingCartActive.TShoppingCartItemCollObs.Remove(lTShoppingCartItem)
                            Next
                            Me.TShoppingCartActive.CalculateTotalPrices()
                        End If

                    End If

                    If lFriendlyCode = 0 Then
                        lGetStockInformationDoWorkEventArgs.ArticleCategoryId = Me.ArticleCategroryId
                        ' The stock lookup runs on a thread-pool task and is not awaited.
                        ' Exceptions thrown inside it do not reach this method's Catch.
                        Task.Run(Sub() Me.GetStockInformationDoWork(lGetStockInformationDoWorkEventArgs))
                    End If


                    If lFriendlyCode = 0 Then
                        lGetAlternativesDoWorkEventArgs.Language = Me.SelectedLanguage.TwoLetterISOLanguageName
                        ' When the alternatives worker is still running, the lookup for these
                        ' names is skipped rather than queued.
                        If Me.BackgroundWorkerGetAlternatives.IsBusy = False Then
                            Me.BackgroundWorkerGetAlternatives.RunWorkerAsync(lGetAlternativesDoWorkEventArgs)
                        End If
                    End If
                    If lFriendlyCode = 0 Then
                        Me.UpdateStatusBarMessage(My.Resources.Successfully_added & pTShoppingCartItemCollObs.Count & My.Resources._item_s_to_shopping_cart, ENUMS.TStatusBarMessageTypeEnum.Info, 0)
                        ' Search mode is reset only after a successful add, so a failed add leaves
                        ' the current search in place.
                        Me.InitializeSearchModus()
                        lPosition = "1.6"
                    End If
                Else
                    MessageBox.Show(My.Resources.Your_shopping_cart_can_t_conta)
                End If

            End If
        Catch ex As Exception
            TLog = New TLogType
            TLog.Executable = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
            TLog.ClassName = Me.GetType.FullName
            TLog.MethodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            TLog.Exception = ex
            TLog.UniqueLocation = New Guid("{F2658DA0-BD27-415A-AAE6-C4D325E27EF5}")
            TLog.FriendlyCode = lFriendlyCode
            TLog.Message = "Exception occurred"
            TLog.Position = lPosition
            TLogCollObs.Add(TLog)
            lFriendlyCode = -1
        End Try
        Return lFriendlyCode
    End Function
#End Region '--INITIALIZE

End Class
