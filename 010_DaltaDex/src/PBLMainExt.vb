' Holds the bindable state of a partial main class derived from PBLMainBase: a registered Commands
' dependency property, three event-wired background workers, change-notifying properties, and many
' private backing fields grouped by screen area. Each full property stores its value and then
' calls NotifyPropertyChanged with its own name. None of them checks for equality first, so
' assigning the same value again still notifies. A few setters do more: the document start date
' pushes the end date forward, the license flag also notifies its negated twin, and the message
' filter flags add or remove enum values in MessageFilterTypeColl, which must already be assigned
' before those flags are set.
#Region " Imports "

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Globalization
Imports System.Management
Imports System.ServiceModel
Imports System.Windows
Imports System.Windows.Threading
Imports LyART02T
Imports BriteVex
Imports BriteVex.EXT
Imports LyBAS01W.EXT
Imports NorriNix
Imports NorriNix.EXT
Imports NorriNix.TYPES
Imports DaltaDex.Commands
Imports DaltaDex.ENUMS
Imports DaltaDex.EXT
Imports DaltaDex.YQService
Imports LyREL00T
Imports EvraRio
Imports EvraRio.TYPES
Imports Newtonsoft.Json
Imports Thrift
Imports Thrift.Protocol
Imports Thrift.Transport.Client

#End Region 'Imports

Partial Public Class PBLMainExt
    Inherits PBLMainBase

#Region " Commands "

    ''' <summary>
    ''' Registered under the name Commands with CustomCommands as the value type, and with metadata
    ''' that has no change callback, so setting it runs no code of its own. The CType to
    ''' PropertyChangedCallback selects the PropertyMetadata overload that takes a callback rather
    ''' than the one that takes a default value, which leaves the default value as Nothing.
    ''' </summary>
    Public Shared ReadOnly CommandsProperty As DependencyProperty = DependencyProperty.Register("Commands", GetType(CustomCommands), GetType(k), New PropertyMetadata(CType(Nothing, PropertyChangedCallback)))

#End Region 'Commands

#Region " BackgroundWorkers "

    ''' <summary>
    ''' WithEvents makes methods declared with Handles on these workers attach whenever a worker is
    ''' assigned to the field, and detach from the old worker when the field is replaced. Until a
    ''' worker is assigned, each field is Nothing and raises nothing.
    ''' </summary>
    Private WithEvents BackgroundWorkerDownloadPricelist2 As BackgroundWorker
    Private WithEvents BackgroundWorkerGetAlternatives As BackgroundWorker
    Private WithEvents BackgroundWorkerUpdateVersion As BackgroundWorker

#End Region ' BackgroundWorkers

#Region " Properties "

    ''' <summary>
    ''' Like every full property below, the setter stores the value first and then notifies, so a
    ''' listener that reads the property during the notification already sees the new value. The
    ''' string literal must match the property name exactly; a rename that misses the literal leaves
    ''' listeners bound to a name that no longer exists.
    ''' </summary>
    Public Property ShowYuasaBatteries() As Boolean
        Get
            Return pvShowYuasaBatteries
        End Get
        Set(ByVal value As Boolean)
            pvShowYuasaBatteries = value
            NotifyPropertyChanged("ShowYuasaBatteries")
        End Set
    End Property
    Private pvShowYuasaBatteries As Boolean
    Public Property WebPageSourceBatteries() As String
        Get
            Return pvWebPageSourceBatteries
        End Get
        Set(ByVal value As String)
            pvWebPageSourceBatteries = value
            NotifyPropertyChanged("WebPageSourceBatteries")
        End Set
    End Property
    Private pvWebPageSourceBatteries As String

#Region " TREL Objects "

    Public Property TRELCompa() As TRELCompaExt
        Get
            Return pvTRELCompa
        End Get
        Set(ByVal value As TRELCompaExt)
            pvTRELCompa = value
            NotifyPropertyChanged("TRELCompa")
        End Set
    End Property
    Private pvTRELCompa As TRELCompaExt
    Public Property TRELRelationInfo() As TRELRelationInfoType
        Get
            Return pvTRELRelationInfo
        End Get
        Set(ByVal value As TRELRelationInfoType)
            pvTRELRelationInfo = value
            NotifyPropertyChanged("TRELRelationInfo")
        End Set
    End Property
    Private pvTRELRelationInfo As TRELRelationInfoType
    Public Property TRELRelationInfoCollObs() As TRELRelationInfoCollObsType
        Get
            Return pvTRELRelationInfoCollObs
        End Get
        Set(ByVal value As TRELRelationInfoCollObsType)
            pvTRELRelationInfoCollObs = value
            NotifyPropertyChanged("TRELRelationInfoCollObs")
        End Set
    End Property
    Private pvTRELRelationInfoCollObs As TRELRelationInfoCollObsType

#End Region ' TREL Objects

#Region " Content Modus "

    ''' <summary>
    ''' Each Is...Modus flag is an independent Boolean. Setting one True clears none of the others
    ''' and does not change TcontentModus, so keeping a single mode active is up to whoever assigns
    ''' these flags.
    ''' </summary>
    Public Property IsBatteriesModus() As Boolean
        Get
            Return pvIsBatteriesModus
        End Get
        Set(ByVal value As Boolean)
            pvIsBatteriesModus = value
            NotifyPropertyChanged("IsBatteriesModus")
        End Set
    End Property
    Private pvIsBatteriesModus As Boolean
    Public Property IsCreateOrderModus() As Boolean
        Get
            Return pvIsCreateOrderModus
        End Get
        Set(ByVal value As Boolean)
            pvIsCreateOrderModus = value
            NotifyPropertyChanged("IsCreateOrderModus")
        End Set
    End Property
    Private pvIsCreateOrderModus As Boolean
    Public Property IsDocumentModus() As Boolean
        Get
            Return pvIsDocumentModus
        End Get
        Set(ByVal value As Boolean)
            pvIsDocumentModus = value
            NotifyPropertyChanged("IsDocumentModus")
        End Set
    End Property
    Private pvIsDocumentModus As Boolean
    Public Property IsInformexSiteModus() As Boolean
        Get
            Return pvIsInformexSiteModus
        End Get
        Set(ByVal value As Boolean)
            pvIsInformexSiteModus = value
            NotifyPropertyChanged("IsInformexSiteModus")
        End Set
    End Property
    Private pvIsInformexSiteModus As Boolean
    Public Property IsMessageModus() As Boolean
        Get
            Return pvIsMessageModus
        End Get
        Set(ByVal value As Boolean)
            pvIsMessageModus = value
            NotifyPropertyChanged("IsMessageModus")
        End Set
    End Property
    Private pvIsMessageModus As Boolean
    Public Property IsOrderOverViewModus() As Boolean
        Get
            Return pvIsOrderOverViewModus
        End Get
        Set(ByVal value As Boolean)
            pvIsOrderOverViewModus = value
            NotifyPropertyChanged("IsOrderOverViewModus")
        End Set
    End Property
    Private pvIsOrderOverViewModus As Boolean
    Public Property IsPriceListModus() As Boolean
        Get
            Return pvIsPriceListModus
        End Get
        Set(ByVal value As Boolean)
            pvIsPriceListModus = value
            NotifyPropertyChanged("IsPriceListModus")
        End Set
    End Property
    Private pvIsPriceListModus As Boolean
    Public Property IsSearchModus() As Boolean
        Get
            Return pvIsSearchModus
        End Get
        Set(ByVal value As Boolean)
            pvIsSearchModus = value
            NotifyPropertyChanged("IsSearchModus")
        End Set
    End Property
    Private pvIsSearchModus As Boolean
    Public Property IsShoppingCartModus() As Boolean
        Get
            Return pvIsShoppingCartModus
        End Get
        Set(ByVal value As Boolean)
            pvIsShoppingCartModus = value
            NotifyPropertyChanged("IsShoppingCartModus")
        End Set
    End Property
    Private pvIsShoppingCartModus As Boolean
    Public Property IsYQServiceModus() As Boolean
        Get
            Return pvIsYQServiceModus
        End Get
        Set(ByVal value As Boolean)
            pvIsYQServiceModus = value
            NotifyPropertyChanged("IsYQServiceModus")
        End Set
    End Property
    Private pvIsYQServiceModus As Boolean
    ''' <summary>
    ''' The notified name is spelled TcontentModus with a lowercase c, exactly as the property is,
    ''' even though the enum type is TContentModusEnum.
    ''' </summary>
    Public Property TcontentModus() As TContentModusEnum
        Get
            Return pvTcontentModus
        End Get
        Set(ByVal value As TContentModusEnum)
            pvTcontentModus = value
            NotifyPropertyChanged("TcontentModus")
        End Set
    End Property
    Private pvTcontentModus As TContentModusEnum
#End Region ' Content Modus

#Region " Document Filter "

    Public Property TRELDOCAR() As TRELDOCARExt
        Get
            Return pvTRELDOCAR
        End Get
        Set(ByVal value As TRELDOCARExt)
            pvTRELDOCAR = value
            NotifyPropertyChanged("TRELDOCAR")
        End Set
    End Property
    Private pvTRELDOCAR As TRELDOCARExt
    ''' <summary>
    ''' Both document filter properties replace the whole object and notify once. Changes made
    ''' inside the assigned collection are not announced by this setter.
    ''' </summary>
    Public Property TRELDOCARCollObs() As TRELDOCARCollObsExt
        Get
            Return pvTRELDOCARCollObs
        End Get
        Set(ByVal value As TRELDOCARCollObsExt)
            pvTRELDOCARCollObs = value
            NotifyPropertyChanged("TRELDOCARCollObs")
        End Set
    End Property
    Private pvTRELDOCARCollObs As TRELDOCARCollObsExt
    ''' <summary>
    ''' The stored start is always midnight of the given day, and the stored end is always 23:59:59
    ''' of its day, so the range covers whole days. For example, with start at day D 00:00:00 and
    ''' end at D 23:59:59, the comparison finds start not later than end and leaves it alone.
    ''' </summary>
    Public Property DocumentFilterSelectedStartDate() As Date
        Get
            Return Me.pvDocumentFilterSelectedStartDate
        End Get
        Set(ByVal value As Date)
            ' Assigning day D at 14:30 stores D 00:00:00, dropping the time so the comparison
            ' below and any filter on this value work per day.
            pvDocumentFilterSelectedStartDate = value.Date
            ' Before any end date has been set, the end is Date.MinValue, so the first start
            ' assignment after Date.MinValue always pushes the end forward. If the end was D-5
            ' 23:59:59 and start becomes D, the end is reassigned to D and its own setter
            ' stretches it to D 23:59:59. The end's notification is raised before the start's.
            If Me.DocumentFilterSelectedStartDate > Me.DocumentFilterSelectedEndDate Then
                Me.DocumentFilterSelectedEndDate = Me.DocumentFilterSelectedStartDate
            End If
            NotifyPropertyChanged("DocumentFilterSelectedStartDate")
        End Set
    End Property
    Private pvDocumentFilterSelectedStartDate As Date
    Public Property DocumentFilterSelectedEndDate As Date
        Get
            Return Me.pvDocumentFilterSelectedEndDate
        End Get
        Set(ByVal value As Date)
            ' Assigning D at 08:00 stores D 23:59:59, so the end day is included up to its last
            ' whole second. Unlike the start setter, this one never moves the start, so an end
            ' earlier than the start is kept as given. Date.MaxValue is safe here because its date
            ' plus 23:59:59 stays in range.
            pvDocumentFilterSelectedEndDate = value.Date.Add(New TimeSpan(23, 59, 59))
            NotifyPropertyChanged("DocumentFilterSelectedEndDate")
        End Set
    End Property
    Private pvDocumentFilterSelectedEndDate As Date

#End Region ' DocumentFilter

#Region " Licensing"
    Public Property LicenseManager() As LicenseManager
        Get
            Return Me.pvLicenseManager
        End Get
        Set(ByVal value As LicenseManager)
            pvLicenseManager = value
            NotifyPropertyChanged("LicenseManager")
        End Set
    End Property
    Private pvLicenseManager As LicenseManager
    ''' <summary>
    ''' HasNoActiveLicense has no setter or field of its own, so this setter also raises its
    ''' notification; without that, bindings on the negated value would keep showing the old state.
    ''' </summary>
    Public Property HasActiveLicense() As Boolean
        Get
            Return Me.pvHasActiveLicense
        End Get
        Set(ByVal value As Boolean)
            Me.pvHasActiveLicense = value
            NotifyPropertyChanged("HasActiveLicense")
            NotifyPropertyChanged("HasNoActiveLicense")
        End Set
    End Property
    Private pvHasActiveLicense As Boolean
    Public ReadOnly Property HasNoActiveLicense() As Boolean
        Get
            ' Computed on every read from HasActiveLicense, so it can never disagree with it.
            Return Not HasActiveLicense
        End Get
    End Property
    Public Property ActivationCode() As String
        Get
            Return Me.pvActivationCode
        End Get
        Set(ByVal value As String)
            Me.pvActivationCode = value
            NotifyPropertyChanged("ActivationCode")
        End Set
    End Property
    Private pvActivationCode As String
    ''' <summary>
    ''' These auto-implemented properties raise no change notification, so a binding reads them once
    ''' and misses later assignments. ArticleCategroryId and SalesCategoryId are Private, so only
    ''' this class can reach them.
    ''' </summary>
    Public Property ApiKeyInformex() As String
    Public Property RelUid() As String
    Private Property ArticleCategroryId() As Long
    Private Property SalesCategoryId() As Long
    Public Property LicenseVersion() As String
#End Region

#Region "Message Filter"
    Public Property TLog() As TLogType
        Get
            Return pvTLog
        End Get
        Set(ByVal value As TLogType)
            pvTLog = value
            NotifyPropertyChanged("TLog")
        End Set
    End Property
    Private pvTLog As TLogType

    Public Property TLogCollObs() As TLogCollObsType
        Get
            Return pvTLogCollObs
        End Get
        Set(ByVal value As TLogCollObsType)
            pvTLogCollObs = value
            NotifyPropertyChanged("TLogCollObs")
        End Set
    End Property
    Private pvTLogCollObs As TLogCollObsType

    ''' <summary>
    ''' The backing field is pvMessageCollObs, not pvTMessageCollObs as the naming pattern of the
    ''' other properties would suggest. The notified name still follows the property name.
    ''' </summary>
    Public Property TMessageCollObs() As TMessageCollObsType
        Get
            Return pvMessageCollObs
        End Get
        Set(ByVal value As TMessageCollObsType)
            pvMessageCollObs = value
            NotifyPropertyChanged("TMessageCollObs")
        End Set
    End Property
    Private pvMessageCollObs As TMessageCollObsType

    ''' <summary>
    ''' Replacing the collection does not re-apply the three filter flags below, so after an
    ''' assignment the collection's contents can disagree with those flags until each flag is set
    ''' again.
    ''' </summary>
    Public Property MessageFilterTypeColl() As ObservableCollection(Of TMessageTypeEnum)
        Get
            Return pvMessageFilterTypecoll
        End Get
        Set(ByVal value As ObservableCollection(Of TMessageTypeEnum))
            pvMessageFilterTypecoll = value
            NotifyPropertyChanged("MessageFilterTypeColl")
        End Set
    End Property
    Private pvMessageFilterTypecoll As ObservableCollection(Of TMessageTypeEnum)

    ''' <summary>
    ''' Setting True appends PriceUpdate without checking for it, and ObservableCollection accepts
    ''' duplicates. Two True assignments followed by one False therefore leave one PriceUpdate in
    ''' the collection, because Remove deletes only the first match and returns False when none is
    ''' present. The ProgramInfo flag below maps to ProgramUpdateDialog and the Other flag to
    ''' Unknown in the same way.
    ''' </summary>
    Public Property IsMessageFilterTypePriceUpdates() As Boolean
        Get
            Return pvIsMessageFilterTypePriceUpdates
        End Get
        Set(ByVal value As Boolean)
            pvIsMessageFilterTypePriceUpdates = value
            NotifyPropertyChanged("IsMessageFilterTypePriceUpdates")
            ' The field is stored and notified before the collection is touched. If
            ' MessageFilterTypeColl is still Nothing, Add or Remove throws a
            ' NullReferenceException after the flag has already changed, leaving the flag and the
            ' collection out of step.
            If Me.IsMessageFilterTypePriceUpdates Then
                Me.MessageFilterTypeColl.Add(TMessageTypeEnum.PriceUpdate)
            Else
                Me.MessageFilterTypeColl.Remove(TMessageTypeEnum.PriceUpdate)
            End If
        End Set
    End Property
    Private pvIsMessageFilterTypePriceUpdates As Boolean

    Public Property IsMessageFilterTypeProgramInfo() As Boolean
        Get
            Return pvIsMessageFilterTypeProgramInfo
        End Get
        Set(ByVal value As Boolean)
            pvIsMessageFilterTypeProgramInfo = value
            NotifyPropertyChanged("IsMessageFilterTypeProgramInfo")
            If Me.IsMessageFilterTypeProgramInfo Then
                Me.MessageFilterTypeColl.Add(TMessageTypeEnum.ProgramUpdateDialog)
            Else
                Me.MessageFilterTypeColl.Remove(TMessageTypeEnum.ProgramUpdateDialog)
            End If
        End Set
    End Property
    Private pvIsMessageFilterTypeProgramInfo As Boolean

    Public Property IsMessageFilterTypeOther() As Boolean
        Get
            Return pvIsMessageFilterTypeOther
        End Get
        Set(ByVal value As Boolean)
            pvIsMessageFilterTypeOther = value
            NotifyPropertyChanged("IsMessageFilterTypeOther")
            If Me.IsMessageFilterTypeOther Then
                Me.MessageFilterTypeColl.Add(TMessageTypeEnum.Unknown)
            Else
                Me.MessageFilterTypeColl.Remove(TMessageTypeEnum.Unknown)
            End If
        End Set
    End Property
    Private pvIsMessageFilterTypeOther As Boolean

    Public Property TMessageFilterSearchBy() As TFilterSearchByEnum
        Get
            Return pvMessageFilterSearchBy
        End Get
        Set(ByVal value As TFilterSearchByEnum)
            pvMessageFilterSearchBy = value
            NotifyPropertyChanged("TMessageFilterSearchBy")
        End Set
    End Property
    Private pvMessageFilterSearchBy As TFilterSearchByEnum

    ''' <summary>
    ''' Only a True assignment sets TMessageFilterSearchBy; False leaves it as it was. This flag and
    ''' IsMessageFilterSearchByName do not clear each other, so both can be True at once, and
    ''' whichever was set True last decides the search mode.
    ''' </summary>
    Public Property IsMessageFilterSearchByMonth() As Boolean
        Get
            Return pvIsMessageFilterSearchByMonth
        End Get
        Set(ByVal value As Boolean)
            pvIsMessageFilterSearchByMonth = value
            NotifyPropertyChanged("IsMessageFilterSearchByMonth")
            If Me.IsMessageFilterSearchByMonth Then
                Me.TMessageFilterSearchBy = TFilterSearchByEnum.ByMonth
            End If
        End Set
    End Property
    Private pvIsMessageFilterSearchByMonth As Boolean

    ''' <summary>
    ''' Stored exactly as given, including its day and time. Unlike the document filter dates, it is
    ''' not normalized to the first of the month or to midnight.
    ''' </summary>
    Public Property MessageFilterSelectedMonth() As Date
        Get
            Return pvMessageFilterSelectedMonth
        End Get
        Set(ByVal value As Date)
            pvMessageFilterSelectedMonth = value
            NotifyPropertyChanged("MessageFilterSelectedMonth")
        End Set
    End Property
    Private pvMessageFilterSelectedMonth As Date
    Public Property IsMessageFilterSearchByName() As Boolean
        Get
            Return pvIsMessageFilterSearchByName
        End Get
        Set(ByVal value As Boolean)
            pvIsMessageFilterSearchByName = value
            NotifyPropertyChanged("IsMessageFilterSearchByName")
            If Me.IsMessageFilterSearchByName Then
                Me.TMessageFilterSearchBy = TFilterSearchByEnum.ByName
            End If
        End Set
    End Property
    Private pvIsMessageFilterSearchByName As Boolean
    Public Property MessageSearchTerm() As String
        Get
            Return pvMessageSearchTerm
        End Get
        Set(ByVal value As String)
            pvMessageSearchTerm = value
            NotifyPropertyChanged("MessageSearchTerm")
        End Set
    End Property
    Private pvMessageSearchTerm As String
#End Region 'Message Filter

    Public Property NewsMessage() As String
        Get
            Return pvNewsMessage
        End Get
        Set(ByVal value As String)
            pvNewsMessage = value
            NotifyPropertyChanged("NewsMessage")
        End Set
    End Property
    Private pvNewsMessage As String

#Region " Order Overview Filter "

    ''' <summary>
    ''' Backing fields without accessors here. The two Date fields start at Date.MinValue and the
    ''' object and String fields start as Nothing until something assigns them.
    ''' </summary>
    Private pvTOrder As TOrderType
    Private pvTOrderCollObs As TOrderCollObsType
    Private pvOrderOverviewFilterSelectedStartDate As Date
    Private pvOrderOverviewFilterSelectedEndDate As Date
    Private pvOrderOverViewFilterByWACSReference As String
    Private pvOrderFilterTBrand As TARTTransExt
    Private pvOrderOverViewFilterByArticleName As String

#End Region ' Order Overview Filter

    ''' <summary>
    ''' Keyed by a Long id. Dictionary.Add throws on a duplicate key, while assigning through the
    ''' indexer overwrites the existing entry.
    ''' </summary>
    Private pvTShoppingCartsInProcessDictionary As Dictionary(Of Long, TShoppingCartType)
    ''' <summary>
    ''' A collection of Long ids that, unlike the dictionary above, allows the same id more than
    ''' once.
    ''' </summary>
    Private pvTOrderedIdsCollObs As ObservableCollection(Of Long)

#Region " Pricelist "

    Private pvTINVPRLSTCollObsDownloaded As TINVPRLSTCollObsExt
    Private pvTINVPRLSTCollObsServer As TINVPRLSTCollObsExt
    Private pvTINVPricelistCollObsDownloaded As TINVPricelistCollObsType
    Private pvTINVPricelistCollObsServer As TINVPricelistCollObsType
    Private pvTPricelistUICollObs As TPriceListUICollObsType
    Private pvTPricelistUICollObs2 As TPriceListUICollObs2Type
    Private pvPriceListFolderLocation As String
    Private pvPriceListIsValidPath As Boolean
    Private pvPriceListIsNotValidPath As Boolean
    Private pvPriceListInvalidPath As String
    Private pvPriceRequestFileLocation As String
    Private pvCanSendPriceRequest As Boolean
    Private pvCanDownloadPricelists As Boolean
    Private pvCanOrder As Boolean
    Private pvIsEnabledInformex As Boolean
    Private pvIsWACSCompany As Boolean
    Private pvIsRenleTorCompany As Boolean
    Private pvOverruleHidePrices As Boolean

#End Region ' Pricelist

#Region " Search "

    Private pvTBrandCollObs As TARTTransCollobsExt
    Private pvTInformexBrandCollObs As TInformexBrandCollObsType
    Private pvTARTTransCollObsActiveInformex As TARTTRANSCollObsType
    Private pvTARTTransCollObsActiveYQService As TARTTRANSCollObsType

#Region " Search Properties "

    ''' <summary>
    ''' Search state held across calls. The enum field starts at its zero value and the object and
    ''' String fields start as Nothing.
    ''' </summary>
    Private pvLastTSearchMethod As TSearchMethodEnum
    Private pvSearchTBrand As TARTTransExt
    Private pvSearchTInformexBrand As TInformexBrandType
    Private pvSearchTInformexModel As TInformexModelType
    Private pvSearchVIN As String

#End Region

#Region " Search Result Properties "

    Private pvLastCarSearched As String
    Private pvLastCarSearchedUri As String
    ''' <summary>
    ''' Each Is/IsNot pair in this class is two separate fields. Their setters (PBLMainExt.State) keep
    ''' them apart as WINSettings' IsValidPath pair does: setting one flag True sets its partner
    ''' False; setting it False leaves the partner as it is.
    ''' </summary>
    Private pvIsSuccessfulSearchByArticleName As Boolean
    Private pvIsNotSuccessfulSearchByArticleName As Boolean
    Private pvIsSuggestedArticle As Boolean
    Private pvIsNotSuggestedArticle As Boolean
    Private pvIsOnDemandArticle As Boolean
    Private pvIsNotOnDemandArticle As Boolean
    Private pvIsArticlePriceInfoFound As Boolean
    Private pvIsNotArticlePriceInfoFound As Boolean
    Private pvSessionIdInformex As String
    Private pvWebPageSourceInformex As String

#End Region

#End Region ' Search

#Region " Settings "

    ''' <summary>
    ''' Each pair here is two separate fields, so nothing in this file forces IsAdminModus and
    ''' IsNotAdminModus to be opposites.
    ''' </summary>
    Private pvIsAdminModus As Boolean
    Private pvIsNotAdminModus As Boolean
    Private pvSelectedLanguage As CultureInfo
    Private pvInformexLanguage As String
    Private pvLogo As String
    Private pvShowPopupOnSuccesfullOrder As Boolean
    Private pvUsedLanguage As String
    ''' <summary>
    ''' These are second copies beside pvIsAdminModus and pvSelectedLanguage, so the current value
    ''' and the start-up value can differ.
    ''' </summary>
    Private pvIsAdminModusOnStartUp As Boolean
    Private pvIsNotAdminModusOnStartUp As Boolean
    Private pvSelectedLanguageOnStartUp As CultureInfo

#End Region ' Settings

#Region " ShoppingCart "

    Private pvTShoppingCartCollObs As TShoppingCartCollObsType
    Private pvTShoppingCartActive As TShoppingCartType
    Private pvTShoppingCartToAddReference As String
    Private pvIsValidTShoppingCartToAddReference As Boolean
    Private pvIsNotValidTShoppingCartToAddReference As Boolean
    Private pvTShoppingCartActiveNewReference As String
    Private pvIsEditingTShoppingCartActiveReference As Boolean
    Private pvIsNotEditingTShoppingCartActiveReference As Boolean
    Private pvIsEmptyTShoppingCartActiveNewReference As Boolean
    Private pvIsNotEmptyTShoppingCartActiveNewReference As Boolean
    Private pvIsValidTShoppingCartActiveReference As Boolean
    Private pvIsNotValidTShoppingCartActiveReference As Boolean

#Region "WACS"

    Private pvTShoppingCartToAddWACSReference As String
    Private pvIsValidTShoppingCartToAddWACSReference As Boolean
    Private pvIsNotValidTShoppingCartToAddWACSReference As Boolean
    Private pvTShoppingCartActiveNewWACSReference As String
    Private pvIsEditingTShoppingCartActiveWACSReference As Boolean
    Private pvIsNotEditingTShoppingCartActiveWACSReference As Boolean
    Private pvIsEmptyTShoppingCartActiveNewWACSReference As Boolean
    Private pvIsNotEmptyTShoppingCartActiveNewWACSReference As Boolean
    Private pvIsValidTShoppingCartActiveWACSReference As Boolean
    Private pvIsNotValidTShoppingCartActiveWACSReference As Boolean

#End Region

#Region " Image "

    Private pvImageForText As String
    Private pvHasImageToShow As Boolean
    Private pvHasNoImageToShow As Boolean
    Private pvImageWebPageSource As String
    Private pvImageByteArraySource As Byte()
    Private pvHasByteArrayImage As Boolean
    Private pvHasNoByteArrayImage As Boolean

#End Region ' Image

#Region " Statusbar message "

    Private pvNotValidReferenceMessage As String
#Region "WACS"
    Private pvNotValidWACSReferenceMessage As String
#End Region

    ''' <summary>
    ''' A plain Long with no accessor here. It starts at 0 until something assigns it.
    ''' </summary>
    Private pvMaxShoppingCartId As Long
    Private pvStatusBarMessage As String
    Private pvTStatusBarMessageType As TStatusBarMessageTypeEnum
    ''' <summary>
    ''' Keyed by String with the default comparer, so lookups are case-sensitive, and each key maps
    ''' to a single Date.
    ''' </summary>
    Private pvActiveStockRequestDict As Dictionary(Of String, Date)
    Private pvRequestSupplierStockArticleCollObs As ObservableCollection(Of String)

#End Region

#End Region ' ShoppingCart

    ''' <summary>
    ''' Declared WithEvents so that Handles methods on these windows attach when a window is
    ''' assigned and detach when the field is replaced or set to Nothing.
    ''' </summary>
    Private WithEvents WINLicense As WINLicense
    Private WithEvents WINSettings As WINSettings

#Region "YQService"

#Region " Properties "
    ''' <summary>
    ''' Shared, so one lock object serves every instance of the class. Any SyncLock on it serializes
    ''' work across all instances, not just within one.
    ''' </summary>
    Private Shared SyncObject As New Object
    ''' <summary>
    ''' Dim at class level declares a Private field, so these fields have the same access as the
    ''' Private fields above.
    ''' </summary>
    Dim pvTRowFindVehicle As TRowType
    Dim pvTRowCategorySelected As TRowType
    Dim pvTRowCollObsCategories As TRowCollObsType
    Dim pvTRowCollObsImageMapByUnit As TRowCollObsType
    Dim pvTRowCollObsDetails As TRowCollObsType
    Dim pvTRowUnitSelected As TRowType
    Dim pvTRowCollObsUnits As TRowCollObsType
    Dim pvYQServiceLogin As String
    Dim pvYQServiceSecretKey As String
#End Region 'Properties

#Region "PrintPDF"
    ''' <summary>
    ''' A String field that stays Nothing until it is assigned.
    ''' </summary>
    Dim pvDefaultPrinter As String
#End Region 'Print PDF

#End Region 'YQService

#Region " Busy "
    ''' <summary>
    ''' Plain fields with no notification here. Changing them directly updates nothing that is bound
    ''' to them.
    ''' </summary>
    Private pvIsBusy As Boolean
    Private pvBusyMessage As String
    Private pvActiveCurrency As String
#End Region ' Busy

#End Region ' Properties

#Region " WebServer "

#End Region ' WebServer

End Class
