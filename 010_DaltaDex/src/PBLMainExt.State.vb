Imports System.Collections.ObjectModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Globalization
Imports System.Windows.Threading
Imports BriteVex.EXT
Imports NorriNix.EXT
Imports NorriNix.TYPES
Imports DaltaDex.ENUMS

''' <summary>
''' The state of the view model that the other pieces read and write; each property tells the
''' view of its change.
''' </summary>
Partial Public Class PBLMainExt

#Region "Shopping carts"
    ''' <summary>
    ''' Holds the cart that the other parts work on. The setter accepts Nothing or any cart, because
    ''' it does not check whether the cart is also in TShoppingCartCollObs.
    ''' </summary>
    Public Property TShoppingCartActive() As TShoppingCartType
        Get
            Return pvTShoppingCartActive
        End Get
        Set(ByVal value As TShoppingCartType)
            ' The value is stored before the notification so that listeners reading the property
            ' get the new value. The notification fires even when the same value is set again, so
            ' reassigning a value still refreshes the view.
            pvTShoppingCartActive = value
            ' The string passed is the property's own name, and it is the only link listeners have
            ' to this property. Renaming the property without changing this text would leave the
            ' view without updates.
            NotifyPropertyChanged("TShoppingCartActive")
        End Set
    End Property

    ''' <summary>
    ''' Only replacing the whole collection raises this notification. Items added to or removed from
    ''' the current collection are reported by the collection itself, if it is observable, and not
    ''' by this setter.
    ''' </summary>
    Public Property TShoppingCartCollObs() As TShoppingCartCollObsType
        Get
            Return pvTShoppingCartCollObs
        End Get
        Set(ByVal value As TShoppingCartCollObsType)
            pvTShoppingCartCollObs = value
            NotifyPropertyChanged("TShoppingCartCollObs")
        End Set
    End Property

    ''' <summary>
    ''' This is a plain Dictionary keyed by Long, so adding, removing or replacing entries raises no
    ''' notification. Only assigning a new dictionary is announced. Indexing a key that is not
    ''' present throws KeyNotFoundException, as usual for Dictionary.
    ''' </summary>
    Public Property TShoppingCartsInProcessDictionary() As Dictionary(Of Long, TShoppingCartType)
        Get
            Return pvTShoppingCartsInProcessDictionary
        End Get
        Set(ByVal value As Dictionary(Of Long, TShoppingCartType))
            pvTShoppingCartsInProcessDictionary = value
            NotifyPropertyChanged("TShoppingCartsInProcessDictionary")
        End Set
    End Property

    ''' <summary>
    ''' ObservableCollection raises CollectionChanged for its own Add/Remove. The notification here
    ''' fires only when a different collection instance is assigned, so views bound to the old
    ''' instance must rebind through this property.
    ''' </summary>
    Public Property TOrderedIdsCollObs() As ObservableCollection(Of Long)
        Get
            Return pvTOrderedIdsCollObs
        End Get
        Set(ByVal value As ObservableCollection(Of Long))
            pvTOrderedIdsCollObs = value
            NotifyPropertyChanged("TOrderedIdsCollObs")
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the number as given, with no check against the carts that already exist.
    ''' Any code that numbers new carts from it must keep it at or above the ids already in use.
    ''' </summary>
    Public Property MaxShoppingCartId() As Long
        Get
            Return pvMaxShoppingCartId
        End Get
        Set(ByVal value As Long)
            ' Long, so the value can be any 64-bit number, including zero or negative values.
            ' Nothing here clamps it.
            pvMaxShoppingCartId = value
            NotifyPropertyChanged("MaxShoppingCartId")
        End Set
    End Property

    ''' <summary>
    ''' Keeps the enum value of the last search as given, without checking that it is one of the
    ''' named members of TSearchMethodEnum.
    ''' </summary>
    Public Property LastTSearchMethod() As TSearchMethodEnum
        Get
            Return pvLastTSearchMethod
        End Get
        Set(ByVal value As TSearchMethodEnum)
            pvLastTSearchMethod = value
            NotifyPropertyChanged("LastTSearchMethod")
        End Set
    End Property

#End Region

#Region "Search"
    ''' <summary>
    ''' The VIN is stored exactly as typed, including Nothing, an empty string or surrounding
    ''' spaces. Any trimming or checking is left to the code that reads it.
    ''' </summary>
    Public Property SearchVIN() As String
        Get
            Return pvSearchVIN
        End Get
        Set(ByVal value As String)
            pvSearchVIN = value
            NotifyPropertyChanged("SearchVIN")
        End Set
    End Property

    ''' <summary>
    ''' The article code is stored untouched. Setting it does not start a search;
    ''' ExecuteSearchArticle or another caller must act on it.
    ''' </summary>
    Public Property SearchArticleCode() As String
        Get
            Return pvSearchArticleCode
        End Get
        Set(ByVal value As String)
            pvSearchArticleCode = value
            NotifyPropertyChanged("SearchArticleCode")
        End Set
    End Property

    ''' <summary>
    ''' Independent of SearchTInformexBrand and SearchTInformexModel. Changing one of the three
    ''' search selections never clears or resets the others.
    ''' </summary>
    Public Property SearchTBrand() As TARTTransExt
        Get
            Return pvSearchTBrand
        End Get
        Set(ByVal value As TARTTransExt)
            pvSearchTBrand = value
            NotifyPropertyChanged("SearchTBrand")
        End Set
    End Property

    ''' <summary>
    ''' Setting a new brand leaves SearchTInformexModel as it was, so a model from another brand can
    ''' remain selected until a caller changes it.
    ''' </summary>
    Public Property SearchTInformexBrand() As TInformexBrandType
        Get
            Return pvSearchTInformexBrand
        End Get
        Set(ByVal value As TInformexBrandType)
            pvSearchTInformexBrand = value
            NotifyPropertyChanged("SearchTInformexBrand")
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. Nothing here checks that the model belongs to SearchTInformexBrand.
    ''' </summary>
    Public Property SearchTInformexModel() As TInformexModelType
        Get
            Return pvSearchTInformexModel
        End Get
        Set(ByVal value As TInformexModelType)
            pvSearchTInformexModel = value
            NotifyPropertyChanged("SearchTInformexModel")
        End Set
    End Property

    ''' <summary>
    ''' A plain text record of the last car search. The setter does not touch LastCarSearchedUri, so
    ''' the two can go out of step if only one is set.
    ''' </summary>
    Public Property LastCarSearched() As String
        Get
            Return pvLastCarSearched
        End Get
        Set(ByVal value As String)
            pvLastCarSearched = value
            NotifyPropertyChanged("LastCarSearched")
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String, not a Uri, so no format check happens when it is set. A malformed address
    ''' fails only where it is turned into a Uri.
    ''' </summary>
    Public Property LastCarSearchedUri() As String
        Get
            Return pvLastCarSearchedUri
        End Get
        Set(ByVal value As String)
            pvLastCarSearchedUri = value
            NotifyPropertyChanged("LastCarSearchedUri")
        End Set
    End Property

    ''' <summary>
    ''' The session identifier is stored as received. An empty string or Nothing is accepted, and it
    ''' is not cleared when InformexLanguage or SelectedLanguage change.
    ''' </summary>
    Public Property SessionIdInformex() As String
        Get
            Return pvSessionIdInformex
        End Get
        Set(ByVal value As String)
            pvSessionIdInformex = value
            NotifyPropertyChanged("SessionIdInformex")
        End Set
    End Property

    ''' <summary>
    ''' Also written by the SelectedLanguage setter. A value set directly here is overwritten the
    ''' next time SelectedLanguage is assigned.
    ''' </summary>
    Public Property InformexLanguage() As String
        Get
            Return pvInformexLanguage
        End Get
        Set(ByVal value As String)
            pvInformexLanguage = value
            NotifyPropertyChanged("InformexLanguage")
        End Set
    End Property

    ''' <summary>
    ''' Derived by the SelectedLanguage setter in the form language_REGION with an underscore. A
    ''' direct assignment here is replaced on the next language change.
    ''' </summary>
    Public Property YQServiceLanguage() As String
        Get
            Return pvYQServiceLanguage
        End Get
        Set(ByVal value As String)
            pvYQServiceLanguage = value
            NotifyPropertyChanged("YQServiceLanguage")
        End Set
    End Property
    ''' <summary>
    ''' Backing field for YQServiceLanguage. The only writes shown go through the property setter,
    ''' which the SelectedLanguage setter calls.
    ''' </summary>
    Private pvYQServiceLanguage As String

    ''' <summary>
    ''' Not derived from SelectedLanguage in this file. It changes only when assigned, so it can
    ''' differ from the selected culture.
    ''' </summary>
    Public Property UsedLanguage() As String
        Get
            Return pvUsedLanguage
        End Get
        Set(ByVal value As String)
            pvUsedLanguage = value
            NotifyPropertyChanged("UsedLanguage")
        End Set
    End Property

    ''' <summary>
    ''' Holds page content as a string. The setter does not parse or trim it, and large pages stay
    ''' in memory until the property is replaced.
    ''' </summary>
    Public Property WebPageSourceInformex() As String
        Get
            Return pvWebPageSourceInformex
        End Get
        Set(ByVal value As String)
            pvWebPageSourceInformex = value
            NotifyPropertyChanged("WebPageSourceInformex")
        End Set
    End Property

    ''' <summary>
    ''' A location string stored without any check that the path exists or can be written.
    ''' </summary>
    Public Property PriceRequestFileLocation() As String
        Get
            Return pvPriceRequestFileLocation
        End Get
        Set(ByVal value As String)
            pvPriceRequestFileLocation = value
            NotifyPropertyChanged("PriceRequestFileLocation")
        End Set
    End Property

#End Region

#Region "Brands"
    ''' <summary>
    ''' Brand list of type TARTTransCollobsExt. It is separate from TInformexBrandCollObs, and
    ''' replacing one leaves the other unchanged.
    ''' </summary>
    Public Property TBrandCollobs() As TARTTransCollobsExt
        Get
            Return pvTBrandCollobs
        End Get
        Set(ByVal value As TARTTransCollobsExt)
            pvTBrandCollobs = value
            NotifyPropertyChanged("TBrandCollobs")
        End Set
    End Property

    ''' <summary>
    ''' Informex brand list. SearchTInformexBrand is not checked against it, so the selected brand
    ''' may not be one of its items.
    ''' </summary>
    Public Property TInformexBrandCollObs() As TInformexBrandCollObsType
        Get
            Return pvTInformexBrandCollObs
        End Get
        Set(ByVal value As TInformexBrandCollObsType)
            pvTInformexBrandCollObs = value
            NotifyPropertyChanged("TInformexBrandCollObs")
        End Set
    End Property

    ''' <summary>
    ''' Holds a TARTTRANSCollObsType for the Informex side. It has its own backing field and is set
    ''' independently of the YQService counterpart below.
    ''' </summary>
    Public Property TARTTransCollObsActiveInformex() As TARTTRANSCollObsType
        Get
            Return pvTARTTransCollObsActiveInformex
        End Get
        Set(ByVal value As TARTTRANSCollObsType)
            pvTARTTransCollObsActiveInformex = value
            NotifyPropertyChanged("TARTTransCollObsActiveInformex")
        End Set
    End Property

    ''' <summary>
    ''' Same type as the Informex collection but a separate instance slot. Assigning one does not
    ''' copy to or clear the other.
    ''' </summary>
    Public Property TARTTransCollObsActiveYQService() As TARTTRANSCollObsType
        Get
            Return pvTARTTransCollObsActiveYQService
        End Get
        Set(ByVal value As TARTTRANSCollObsType)
            pvTARTTransCollObsActiveYQService = value
            NotifyPropertyChanged("TARTTransCollObsActiveYQService")
        End Set
    End Property

#End Region

#Region "Price lists"
    ''' <summary>
    ''' Price lists as known on the server. It is a separate slot from
    ''' TINVPricelistCollObsDownloaded, so comparing the two is up to the callers.
    ''' </summary>
    Public Property TINVPricelistCollObsServer() As TINVPricelistCollObsType
        Get
            Return pvTINVPricelistCollObsServer
        End Get
        Set(ByVal value As TINVPricelistCollObsType)
            pvTINVPricelistCollObsServer = value
            NotifyPropertyChanged("TINVPricelistCollObsServer")
        End Set
    End Property

    ''' <summary>
    ''' Downloaded price lists. Replacing this collection does not touch the server list or the UI
    ''' collections derived for display.
    ''' </summary>
    Public Property TINVPricelistCollObsDownloaded() As TINVPricelistCollObsType
        Get
            Return pvTINVPricelistCollObsDownloaded
        End Get
        Set(ByVal value As TINVPricelistCollObsType)
            pvTINVPricelistCollObsDownloaded = value
            NotifyPropertyChanged("TINVPricelistCollObsDownloaded")
        End Set
    End Property

    ''' <summary>
    ''' A second pair of server and downloaded collections, of type TINVPRLSTCollObsExt. Each of the
    ''' four price list collections here is set on its own.
    ''' </summary>
    Public Property TINVPRLSTCollObsServer() As TINVPRLSTCollObsExt
        Get
            Return pvTINVPRLSTCollObsServer
        End Get
        Set(ByVal value As TINVPRLSTCollObsExt)
            pvTINVPRLSTCollObsServer = value
            NotifyPropertyChanged("TINVPRLSTCollObsServer")
        End Set
    End Property

    ''' <summary>
    ''' Downloaded side of the TINVPRLST pair. Its setter has no link to
    ''' TINVPricelistCollObsDownloaded.
    ''' </summary>
    Public Property TINVPRLSTCollObsDownloaded() As TINVPRLSTCollObsExt
        Get
            Return pvTINVPRLSTCollObsDownloaded
        End Get
        Set(ByVal value As TINVPRLSTCollObsExt)
            pvTINVPRLSTCollObsDownloaded = value
            NotifyPropertyChanged("TINVPRLSTCollObsDownloaded")
        End Set
    End Property

    ''' <summary>
    ''' Display collection for price lists. Nothing in this file fills it from the server or
    ''' downloaded collections.
    ''' </summary>
    Public Property TPricelistUICollObs() As TPriceListUICollObsType
        Get
            Return pvTPricelistUICollObs
        End Get
        Set(ByVal value As TPriceListUICollObsType)
            pvTPricelistUICollObs = value
            NotifyPropertyChanged("TPricelistUICollObs")
        End Set
    End Property

    ''' <summary>
    ''' Second display collection with its own type, TPriceListUICollObs2Type. It is independent of
    ''' TPricelistUICollObs.
    ''' </summary>
    Public Property TPricelistUICollObs2() As TPriceListUICollObs2Type
        Get
            Return pvTPricelistUICollObs2
        End Get
        Set(ByVal value As TPriceListUICollObs2Type)
            pvTPricelistUICollObs2 = value
            NotifyPropertyChanged("TPricelistUICollObs2")
        End Set
    End Property

#End Region

#Region "Orders"
    ''' <summary>
    ''' The single order in focus. It is not required to be an item of TOrderCollObs.
    ''' </summary>
    Public Property TOrder() As TOrderType
        Get
            Return pvTOrder
        End Get
        Set(ByVal value As TOrderType)
            pvTOrder = value
            NotifyPropertyChanged("TOrder")
        End Set
    End Property

    ''' <summary>
    ''' Order list for the overview. The filter properties below only store values; applying them to
    ''' this collection happens elsewhere.
    ''' </summary>
    Public Property TOrderCollObs() As TOrderCollObsType
        Get
            Return pvTOrderCollObs
        End Get
        Set(ByVal value As TOrderCollObsType)
            pvTOrderCollObs = value
            NotifyPropertyChanged("TOrderCollObs")
        End Set
    End Property

    ''' <summary>
    ''' Brand filter for orders. Nothing clears it when SearchTBrand changes, although both use
    ''' TARTTransExt.
    ''' </summary>
    Public Property OrderFilterTBrand() As TARTTransExt
        Get
            Return pvOrderFilterTBrand
        End Get
        Set(ByVal value As TARTTransExt)
            pvOrderFilterTBrand = value
            NotifyPropertyChanged("OrderFilterTBrand")
        End Set
    End Property

    ''' <summary>
    ''' The start date is stored with whatever time of day it carries, unlike the end date. A start
    ''' value at 14:00 therefore leaves out that day's orders from before 14:00.
    ''' </summary>
    Public Property OrderOverviewFilterSelectedStartDate() As Date
        Get
            Return pvOrderOverviewFilterSelectedStartDate
        End Get
        Set(ByVal value As Date)
            pvOrderOverviewFilterSelectedStartDate = value
            NotifyPropertyChanged("OrderOverviewFilterSelectedStartDate")
        End Set
    End Property

    Public Property OrderOverviewFilterSelectedEndDate() As Date
        Get
            Return pvOrderOverviewFilterSelectedEndDate
        End Get
        Set(ByVal value As Date)
            ' The time of day is dropped and 23:59:59 is added, so the range covers the whole end
            ' day. For example, a picked value at 08:15 on some day is stored as 23:59:59 of that
            ' same day. Picking the same day for start and end thus spans that day from the start
            ' time.
            pvOrderOverviewFilterSelectedEndDate = value.Date.Add(New TimeSpan(23, 59, 59))
            NotifyPropertyChanged("OrderOverviewFilterSelectedEndDate")
        End Set
    End Property

    ''' <summary>
    ''' The filter text is stored as given. An empty string or Nothing is accepted and passed on to
    ''' whatever filters the orders.
    ''' </summary>
    Public Property OrderOverViewFilterByArticleName() As String
        Get
            Return pvOrderOverViewFilterByArticleName
        End Get
        Set(ByVal value As String)
            pvOrderOverViewFilterByArticleName = value
            NotifyPropertyChanged("OrderOverViewFilterByArticleName")
        End Set
    End Property

    ''' <summary>
    ''' The WACS reference filter is independent of the article name filter. Setting one does not
    ''' clear the other.
    ''' </summary>
    Public Property OrderOverViewFilterByWACSReference() As String
        Get
            Return pvOrderOverViewFilterByWACSReference
        End Get
        Set(ByVal value As String)
            pvOrderOverViewFilterByWACSReference = value
            NotifyPropertyChanged("OrderOverViewFilterByWACSReference")
        End Set
    End Property

#End Region

#Region "References"
    ''' <summary>
    ''' The new reference typed for the active cart. Setting it does not recompute
    ''' IsValidTShoppingCartActiveNewReference; the validity flags are set by other code.
    ''' </summary>
    Public Property TShoppingCartActiveNewReference() As String
        Get
            Return pvTShoppingCartActiveNewReference
        End Get
        Set(ByVal value As String)
            pvTShoppingCartActiveNewReference = value
            NotifyPropertyChanged("TShoppingCartActiveNewReference")
        End Set
    End Property

    ''' <summary>
    ''' The WACS reference is kept apart from the normal reference, each with its own editing and
    ''' validity flags.
    ''' </summary>
    Public Property TShoppingCartActiveNewWACSReference() As String
        Get
            Return pvTShoppingCartActiveNewWACSReference
        End Get
        Set(ByVal value As String)
            pvTShoppingCartActiveNewWACSReference = value
            NotifyPropertyChanged("TShoppingCartActiveNewWACSReference")
        End Set
    End Property

    ''' <summary>
    ''' The reference for the cart being added. Like the others, the setter only stores it and
    ''' notifies.
    ''' </summary>
    Public Property TShoppingCartToAddReference() As String
        Get
            Return pvTShoppingCartToAddReference
        End Get
        Set(ByVal value As String)
            pvTShoppingCartToAddReference = value
            NotifyPropertyChanged("TShoppingCartToAddReference")
        End Set
    End Property

    ''' <summary>
    ''' The WACS reference for the cart being added. The setter runs no validation.
    ''' </summary>
    Public Property TShoppingCartToAddWACSReference() As String
        Get
            Return pvTShoppingCartToAddWACSReference
        End Get
        Set(ByVal value As String)
            pvTShoppingCartToAddWACSReference = value
            NotifyPropertyChanged("TShoppingCartToAddWACSReference")
        End Set
    End Property

    ''' <summary>
    ''' Forms a pair with IsNotEditingTShoppingCartActiveReference. Setting one to True forces the
    ''' other to False. Setting one to False leaves the other unchanged, so both can be False.
    ''' </summary>
    Public Property IsEditingTShoppingCartActiveReference() As Boolean
        Get
            Return pvIsEditingTShoppingCartActiveReference
        End Get
        Set(ByVal value As Boolean)
            pvIsEditingTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsEditingTShoppingCartActiveReference")
            ' Example trace: assigning True stores it and notifies, then sets IsNotEditing to
            ' False. That setter stores False, notifies, and stops because its own value is not
            ' True. The chain therefore ends after one hop, with two notifications.
            If IsEditingTShoppingCartActiveReference = True Then IsNotEditingTShoppingCartActiveReference = False
        End Set
    End Property

    Public Property IsNotEditingTShoppingCartActiveReference() As Boolean
        Get
            Return pvIsNotEditingTShoppingCartActiveReference
        End Get
        Set(ByVal value As Boolean)
            pvIsNotEditingTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsNotEditingTShoppingCartActiveReference")
            ' Mirror of the rule above. A True here clears IsEditingTShoppingCartActiveReference
            ' once, and its setter then sees False and does not call back.
            If IsNotEditingTShoppingCartActiveReference = True Then IsEditingTShoppingCartActiveReference = False
        End Set
    End Property

    ''' <summary>
    ''' Same pairing as the normal reference, applied to the WACS reference editing state.
    ''' </summary>
    Public Property IsEditingTShoppingCartActiveWACSReference() As Boolean
        Get
            Return pvIsEditingTShoppingCartActiveWACSReference
        End Get
        Set(ByVal value As Boolean)
            pvIsEditingTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsEditingTShoppingCartActiveWACSReference")
            ' True clears the partner flag. False leaves the partner as it was, so the caller must
            ' set the partner to show "not editing".
            If IsEditingTShoppingCartActiveWACSReference = True Then IsNotEditingTShoppingCartActiveWACSReference = False
        End Set
    End Property

    Public Property IsNotEditingTShoppingCartActiveWACSReference() As Boolean
        Get
            Return pvIsNotEditingTShoppingCartActiveWACSReference
        End Get
        Set(ByVal value As Boolean)
            pvIsNotEditingTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsNotEditingTShoppingCartActiveWACSReference")
            ' Setting True here forces IsEditingTShoppingCartActiveWACSReference to False. The
            ' recursion stops because that setter receives False.
            If IsNotEditingTShoppingCartActiveWACSReference = True Then IsEditingTShoppingCartActiveWACSReference = False
        End Set
    End Property

    ''' <summary>
    ''' Getter and setter use pvIsValidTShoppingCartActiveReference, a field whose name lacks "New".
    ''' It is the same field pair with IsNotValidTShoppingCartActiveNewReference.
    ''' </summary>
    Public Property IsValidTShoppingCartActiveNewReference() As Boolean
        Get
            Return pvIsValidTShoppingCartActiveReference
        End Get
        Set(ByVal value As Boolean)
            pvIsValidTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsValidTShoppingCartActiveNewReference")
            ' A True value clears the "not valid" partner, so the two cannot both be True after
            ' any single set. Both can be False, for example before any check has run.
            If IsValidTShoppingCartActiveNewReference = True Then IsNotValidTShoppingCartActiveNewReference = False
        End Set
    End Property

    Public Property IsNotValidTShoppingCartActiveNewReference() As Boolean
        Get
            Return pvIsNotValidTShoppingCartActiveReference
        End Get
        Set(ByVal value As Boolean)
            pvIsNotValidTShoppingCartActiveReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartActiveNewReference")
            ' A True value clears the valid flag, and that setter stops on its False value. The
            ' view therefore gets both notifications.
            If IsNotValidTShoppingCartActiveNewReference = True Then IsValidTShoppingCartActiveNewReference = False
        End Set
    End Property

    ''' <summary>
    ''' Uses pvIsValidTShoppingCartActiveWACSReference, pairing with
    ''' IsNotValidTShoppingCartActiveNewWACSReference below.
    ''' </summary>
    Public Property IsValidTShoppingCartActiveNewWACSReference() As Boolean
        Get
            Return pvIsValidTShoppingCartActiveWACSReference
        End Get
        Set(ByVal value As Boolean)
            pvIsValidTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsValidTShoppingCartActiveNewWACSReference")
            ' True here forces the "not valid" WACS flag to False, with the same single-hop chain
            ' as the other pairs.
            If IsValidTShoppingCartActiveNewWACSReference = True Then IsNotValidTShoppingCartActiveNewWACSReference = False
        End Set
    End Property

    Public Property IsNotValidTShoppingCartActiveNewWACSReference() As Boolean
        Get
            Return pvIsNotValidTShoppingCartActiveWACSReference
        End Get
        Set(ByVal value As Boolean)
            pvIsNotValidTShoppingCartActiveWACSReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartActiveNewWACSReference")
            ' Setting the WACS reference to not valid clears the valid flag. Setting it back to
            ' False does not make it valid.
            If IsNotValidTShoppingCartActiveNewWACSReference = True Then IsValidTShoppingCartActiveNewWACSReference = False
        End Set
    End Property

    ''' <summary>
    ''' Validity of the reference for the cart to add, paired with
    ''' IsNotValidTShoppingCartToAddReference.
    ''' </summary>
    Public Property IsValidTShoppingCartToAddReference() As Boolean
        Get
            Return pvIsValidTShoppingCartToAddReference
        End Get
        Set(ByVal value As Boolean)
            pvIsValidTShoppingCartToAddReference = value
            NotifyPropertyChanged("IsValidTShoppingCartToAddReference")
            ' True clears the partner. Assigning False leaves both flags False until one of them
            ' is set True.
            If IsValidTShoppingCartToAddReference = True Then IsNotValidTShoppingCartToAddReference = False
        End Set
    End Property

    Public Property IsNotValidTShoppingCartToAddReference() As Boolean
        Get
            Return pvIsNotValidTShoppingCartToAddReference
        End Get
        Set(ByVal value As Boolean)
            pvIsNotValidTShoppingCartToAddReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartToAddReference")
            ' Mirror of the rule above, so a single True assignment updates both flags for the
            ' view.
            If IsNotValidTShoppingCartToAddReference = True Then IsValidTShoppingCartToAddReference = False
        End Set
    End Property

    ''' <summary>
    ''' A standalone flag. Setting it changes no other property, because no valid/not valid
    ''' counterpart for the to-add WACS reference appears here.
    ''' </summary>
    Public Property IsNotValidTShoppingCartToAddWACSReference() As Boolean
        Get
            Return pvIsNotValidTShoppingCartToAddWACSReference
        End Get
        Set(ByVal value As Boolean)
            pvIsNotValidTShoppingCartToAddWACSReference = value
            NotifyPropertyChanged("IsNotValidTShoppingCartToAddWACSReference")
        End Set
    End Property

    ''' <summary>
    ''' The message text is not tied to the validity flags. Setting a flag does not clear or fill
    ''' this text.
    ''' </summary>
    Public Property NotValidReferenceMessage() As String
        Get
            Return pvNotValidReferenceMessage
        End Get
        Set(ByVal value As String)
            pvNotValidReferenceMessage = value
            NotifyPropertyChanged("NotValidReferenceMessage")
        End Set
    End Property

    ''' <summary>
    ''' Separate message for the WACS reference. It is stored and shown independently of
    ''' NotValidReferenceMessage.
    ''' </summary>
    Public Property NotValidWACSReferenceMessage() As String
        Get
            Return pvNotValidWACSReferenceMessage
        End Get
        Set(ByVal value As String)
            pvNotValidWACSReferenceMessage = value
            NotifyPropertyChanged("NotValidWACSReferenceMessage")
        End Set
    End Property

#End Region

#Region "Settings and rights"
    ''' <summary>
    ''' The current admin state. It is separate from IsAdminModusOnStartUp, and setting either
    ''' leaves the other unchanged.
    ''' </summary>
    Public Property IsAdminModus() As Boolean
        Get
            Return pvIsAdminModus
        End Get
        Set(ByVal value As Boolean)
            pvIsAdminModus = value
            NotifyPropertyChanged("IsAdminModus")
        End Set
    End Property

    ''' <summary>
    ''' The start-up setting is paired with IsNotAdminModusOnStartUp, so the view can bind to either
    ''' without a converter.
    ''' </summary>
    Public Property IsAdminModusOnStartUp() As Boolean
        Get
            Return pvIsAdminModusOnStartUp
        End Get
        Set(ByVal value As Boolean)
            pvIsAdminModusOnStartUp = value
            NotifyPropertyChanged("IsAdminModusOnStartUp")
            ' True clears IsNotAdminModusOnStartUp, whose setter then stops because its value is
            ' False. A False here leaves the partner untouched.
            If IsAdminModusOnStartUp = True Then IsNotAdminModusOnStartUp = False
        End Set
    End Property

    Public Property IsNotAdminModusOnStartUp() As Boolean
        Get
            Return pvIsNotAdminModusOnStartUp
        End Get
        Set(ByVal value As Boolean)
            pvIsNotAdminModusOnStartUp = value
            NotifyPropertyChanged("IsNotAdminModusOnStartUp")
            ' The reverse rule: choosing "not admin on start-up" turns the admin start-up flag
            ' off.
            If IsNotAdminModusOnStartUp = True Then IsAdminModusOnStartUp = False
        End Set
    End Property

    ''' <summary>
    ''' The language the program runs in; the catalogues are asked in it too (Informex as
    ''' "BEL-nl", YQService as "nl_NL").
    ''' </summary>
    Public Property SelectedLanguage() As CultureInfo
        Get
            ' The value must not be Nothing. The setter reads value.TwoLetterISOLanguageName after
            ' storing and notifying, so a Nothing value would throw a NullReferenceException at
            ' that point.
            Return pvSelectedLanguage
        End Get
        Set(ByVal value As CultureInfo)
            pvSelectedLanguage = value
            ' SelectedLanguage is announced before the two catalogue languages are derived.
            ' Listeners of this notification still see the previous InformexLanguage and
            ' YQServiceLanguage.
            NotifyPropertyChanged("SelectedLanguage")
            ' Only the two-letter language code is used, with the region ignored. For example,
            ' fr-BE and fr-FR both give BEL-fr.
            InformexLanguage = "BEL-" & value.TwoLetterISOLanguageName
            ' CreateSpecificCulture fills in a region for a neutral culture, so a bare language
            ' name still yields a full language_REGION form. For example, fr-BE gives fr-BE, which
            ' becomes fr_BE.
            YQServiceLanguage = CultureInfo.CreateSpecificCulture(value.Name).Name.Replace("-", "_")
        End Set
    End Property

    ''' <summary>
    ''' The start-up language is stored on its own. Unlike SelectedLanguage, setting it derives no
    ''' catalogue languages.
    ''' </summary>
    Public Property SelectedLanguageOnStartUp() As CultureInfo
        Get
            Return pvSelectedLanguageOnStartUp
        End Get
        Set(ByVal value As CultureInfo)
            pvSelectedLanguageOnStartUp = value
            NotifyPropertyChanged("SelectedLanguageOnStartUp")
        End Set
    End Property

    ''' <summary>
    ''' The logo is stored as a string, whether a path or an address. The setter does not check that
    ''' it can be loaded.
    ''' </summary>
    Public Property Logo() As String
        Get
            Return pvLogo
        End Get
        Set(ByVal value As String)
            pvLogo = value
            NotifyPropertyChanged("Logo")
        End Set
    End Property

    ''' <summary>
    ''' A plain switch. Reading it to decide on a popup happens in the ordering code, not here.
    ''' </summary>
    Public Property ShowPopupOnSuccesfullOrder() As Boolean
        Get
            Return pvShowPopupOnSuccesfullOrder
        End Get
        Set(ByVal value As Boolean)
            pvShowPopupOnSuccesfullOrder = value
            NotifyPropertyChanged("ShowPopupOnSuccesfullOrder")
        End Set
    End Property

    ''' <summary>
    ''' A stored flag only. Its effect on shown prices depends on the code that reads it.
    ''' </summary>
    Public Property OverruleHidePrices() As Boolean
        Get
            Return pvOverruleHidePrices
        End Get
        Set(ByVal value As Boolean)
            pvOverruleHidePrices = value
            NotifyPropertyChanged("OverruleHidePrices")
        End Set
    End Property

    ''' <summary>
    ''' Stored without linking to SessionIdInformex or the Informex collections. Turning it off
    ''' clears none of them.
    ''' </summary>
    Public Property IsEnabledInformex() As Boolean
        Get
            Return pvIsEnabledInformex
        End Get
        Set(ByVal value As Boolean)
            pvIsEnabledInformex = value
            NotifyPropertyChanged("IsEnabledInformex")
        End Set
    End Property

    ''' <summary>
    ''' A stored company flag, independent of IsRenleTorCompany. Both can be True or both False.
    ''' </summary>
    Public Property IsWACSCompany() As Boolean
        Get
            Return pvIsWACSCompany
        End Get
        Set(ByVal value As Boolean)
            pvIsWACSCompany = value
            NotifyPropertyChanged("IsWACSCompany")
        End Set
    End Property

    ''' <summary>
    ''' Set on its own, with no exclusion against IsWACSCompany.
    ''' </summary>
    Public Property IsRenleTorCompany() As Boolean
        Get
            Return pvIsRenleTorCompany
        End Get
        Set(ByVal value As Boolean)
            pvIsRenleTorCompany = value
            NotifyPropertyChanged("IsRenleTorCompany")
        End Set
    End Property

    ''' <summary>
    ''' A rights flag that is only stored and announced. Enforcing it is left to the code that
    ''' orders.
    ''' </summary>
    Public Property CanOrder() As Boolean
        Get
            Return pvCanOrder
        End Get
        Set(ByVal value As Boolean)
            pvCanOrder = value
            NotifyPropertyChanged("CanOrder")
        End Set
    End Property

    ''' <summary>
    ''' A rights flag for price list downloads, set independently of CanOrder.
    ''' </summary>
    Public Property CanDownloadPricelists() As Boolean
        Get
            Return pvCanDownloadPricelists
        End Get
        Set(ByVal value As Boolean)
            pvCanDownloadPricelists = value
            NotifyPropertyChanged("CanDownloadPricelists")
        End Set
    End Property

#End Region

#Region "Status bar and timers"
    ''' <summary>
    ''' The text of the status bar. It is not cleared automatically here; a timer such as
    ''' StatusBarProcess or other code must reset it.
    ''' </summary>
    Public Property StatusBarMessage() As String
        Get
            Return pvStatusBarMessage
        End Get
        Set(ByVal value As String)
            pvStatusBarMessage = value
            NotifyPropertyChanged("StatusBarMessage")
        End Set
    End Property

    ''' <summary>
    ''' The message kind, set separately from the text. Callers should set both so the view shows a
    ''' matching style.
    ''' </summary>
    Public Property TStatusBarMessageType() As TStatusBarMessageTypeEnum
        Get
            Return pvTStatusBarMessageType
        End Get
        Set(ByVal value As TStatusBarMessageTypeEnum)
            pvTStatusBarMessageType = value
            NotifyPropertyChanged("TStatusBarMessageType")
        End Set
    End Property

    ''' <summary>
    ''' DispatcherTimer ticks on the dispatcher thread it was created on, so its Tick handlers can
    ''' touch the view model directly.
    ''' </summary>
    Public Property StatusBarProcess() As DispatcherTimer
        Get
            Return pvStatusBarProcess
        End Get
        Set(ByVal value As DispatcherTimer)
            pvStatusBarProcess = value
            NotifyPropertyChanged("StatusBarProcess")
        End Set
    End Property
    ''' <summary>
    ''' Replacing the timer only swaps the reference. A running timer that is no longer referenced
    ''' here keeps ticking unless whoever replaces it stops it.
    ''' </summary>
    Private pvStatusBarProcess As DispatcherTimer

    ''' <summary>
    ''' Timer slot for the stock request cycle, with the same reference-only replacement as
    ''' StatusBarProcess.
    ''' </summary>
    Public Property RequestSupplierStockProcess() As DispatcherTimer
        Get
            Return pvRequestSupplierStockProcess
        End Get
        Set(ByVal value As DispatcherTimer)
            pvRequestSupplierStockProcess = value
            NotifyPropertyChanged("RequestSupplierStockProcess")
        End Set
    End Property
    Private pvRequestSupplierStockProcess As DispatcherTimer

    ''' <summary>
    ''' Timer slot for fetching stock results. It is kept apart from RequestSupplierStockProcess so
    ''' the two cycles can run on different intervals.
    ''' </summary>
    Public Property GetStockResultsProcess() As DispatcherTimer
        Get
            Return pvGetStockResultsProcess
        End Get
        Set(ByVal value As DispatcherTimer)
            pvGetStockResultsProcess = value
            NotifyPropertyChanged("GetStockResultsProcess")
        End Set
    End Property
    Private pvGetStockResultsProcess As DispatcherTimer

#End Region

#Region "Image pane"
    ''' <summary>
    ''' Paired with HasNoImageToShow so the view can bind visibility to either flag. The pairing
    ''' follows the same True-clears-partner rule.
    ''' </summary>
    Public Property HasImageToShow() As Boolean
        Get
            Return pvHasImageToShow
        End Get
        Set(ByVal value As Boolean)
            pvHasImageToShow = value
            NotifyPropertyChanged("HasImageToShow")
            ' True hides the "no image" state. Setting False here leaves HasNoImageToShow as it
            ' was, so both can be False.
            If HasImageToShow = True Then HasNoImageToShow = False
        End Set
    End Property

    Public Property HasNoImageToShow() As Boolean
        Get
            Return pvHasNoImageToShow
        End Get
        Set(ByVal value As Boolean)
            pvHasNoImageToShow = value
            NotifyPropertyChanged("HasNoImageToShow")
            ' True forces HasImageToShow to False, and that setter stops there because its value
            ' is False.
            If HasNoImageToShow = True Then HasImageToShow = False
        End Set
    End Property

    ''' <summary>
    ''' Raw image bytes, stored without checking their format. Setting them does not update
    ''' HasByteArrayImage, so callers must set the flag as well.
    ''' </summary>
    Public Property ImageByteArraySource() As Byte()
        Get
            Return pvImageByteArraySource
        End Get
        Set(ByVal value As Byte())
            pvImageByteArraySource = value
            NotifyPropertyChanged("ImageByteArraySource")
        End Set
    End Property

    Public Property HasByteArrayImage() As Boolean
        Get
            Return pvHasByteArrayImage
        End Get
        Set(ByVal value As Boolean)
            pvHasByteArrayImage = value
            NotifyPropertyChanged("HasByteArrayImage")
            ' True clears HasNoByteArrayImage once. It does not check that ImageByteArraySource
            ' holds any bytes.
            If HasByteArrayImage = True Then HasNoByteArrayImage = False
        End Set
    End Property

    Public Property HasNoByteArrayImage() As Boolean
        Get
            Return pvHasNoByteArrayImage
        End Get
        Set(ByVal value As Boolean)
            pvHasNoByteArrayImage = value
            NotifyPropertyChanged("HasNoByteArrayImage")
            ' The reverse of the rule above. Marking "no byte image" clears HasByteArrayImage
            ' without emptying ImageByteArraySource.
            If HasNoByteArrayImage = True Then HasByteArrayImage = False
        End Set
    End Property

    ''' <summary>
    ''' Caption text for the shown image. It is stored independently of the image sources.
    ''' </summary>
    Public Property ImageForText() As String
        Get
            Return pvImageForText
        End Get
        Set(ByVal value As String)
            pvImageForText = value
            NotifyPropertyChanged("ImageForText")
        End Set
    End Property

    ''' <summary>
    ''' Page content used for the image pane, kept apart from WebPageSourceInformex.
    ''' </summary>
    Public Property ImageWebPageSource() As String
        Get
            Return pvImageWebPageSource
        End Get
        Set(ByVal value As String)
            pvImageWebPageSource = value
            NotifyPropertyChanged("ImageWebPageSource")
        End Set
    End Property

#End Region

#Region "Article"
    ''' <summary>
    ''' Paired with IsNotArticlePriceInfoFound by the same rule: True clears the partner, and False
    ''' leaves it as it was.
    ''' </summary>
    Public Property IsArticlePriceInfoFound() As Boolean
        Get
            Return pvIsArticlePriceInfoFound
        End Get
        Set(ByVal value As Boolean)
            pvIsArticlePriceInfoFound = value
            NotifyPropertyChanged("IsArticlePriceInfoFound")
            If IsArticlePriceInfoFound = True Then IsNotArticlePriceInfoFound = False
        End Set
    End Property

    ''' <summary>
    ''' Marking the price info as not found clears IsArticlePriceInfoFound. Both flags stay False
    ''' until a search sets one.
    ''' </summary>
    Public Property IsNotArticlePriceInfoFound() As Boolean
        Get
            Return pvIsNotArticlePriceInfoFound
        End Get
        Set(ByVal value As Boolean)
            pvIsNotArticlePriceInfoFound = value
            NotifyPropertyChanged("IsNotArticlePriceInfoFound")
            If IsNotArticlePriceInfoFound = True Then IsArticlePriceInfoFound = False
        End Set
    End Property

    ''' <summary>
    ''' Suggested and not-suggested flags form a pair so bindings need no inverter.
    ''' </summary>
    Public Property IsSuggestedArticle() As Boolean
        Get
            Return pvIsSuggestedArticle
        End Get
        Set(ByVal value As Boolean)
            pvIsSuggestedArticle = value
            NotifyPropertyChanged("IsSuggestedArticle")
            If IsSuggestedArticle = True Then IsNotSuggestedArticle = False
        End Set
    End Property

    ''' <summary>
    ''' A True here turns IsSuggestedArticle off, with a single hop of notifications.
    ''' </summary>
    Public Property IsNotSuggestedArticle() As Boolean
        Get
            Return pvIsNotSuggestedArticle
        End Get
        Set(ByVal value As Boolean)
            pvIsNotSuggestedArticle = value
            NotifyPropertyChanged("IsNotSuggestedArticle")
            If IsNotSuggestedArticle = True Then IsSuggestedArticle = False
        End Set
    End Property

    ''' <summary>
    ''' The on-demand state of the article, paired with IsNotOnDemandArticle.
    ''' </summary>
    Public Property IsOnDemandArticle() As Boolean
        Get
            Return pvIsOnDemandArticle
        End Get
        Set(ByVal value As Boolean)
            pvIsOnDemandArticle = value
            NotifyPropertyChanged("IsOnDemandArticle")
            If IsOnDemandArticle = True Then IsNotOnDemandArticle = False
        End Set
    End Property

    ''' <summary>
    ''' True clears IsOnDemandArticle. A False assignment does not turn the article into an
    ''' on-demand one.
    ''' </summary>
    Public Property IsNotOnDemandArticle() As Boolean
        Get
            Return pvIsNotOnDemandArticle
        End Get
        Set(ByVal value As Boolean)
            pvIsNotOnDemandArticle = value
            NotifyPropertyChanged("IsNotOnDemandArticle")
            If IsNotOnDemandArticle = True Then IsOnDemandArticle = False
        End Set
    End Property

    ''' <summary>
    ''' The outcome of a search by article name. Both flags start out however their fields are set
    ''' and stay False until a search sets one.
    ''' </summary>
    Public Property IsSuccessfulSearchByArticleName() As Boolean
        Get
            Return pvIsSuccessfulSearchByArticleName
        End Get
        Set(ByVal value As Boolean)
            pvIsSuccessfulSearchByArticleName = value
            NotifyPropertyChanged("IsSuccessfulSearchByArticleName")
            If IsSuccessfulSearchByArticleName = True Then IsNotSuccessfulSearchByArticleName = False
        End Set
    End Property

    ''' <summary>
    ''' A True here marks the search as failed and clears the success flag once.
    ''' </summary>
    Public Property IsNotSuccessfulSearchByArticleName() As Boolean
        Get
            Return pvIsNotSuccessfulSearchByArticleName
        End Get
        Set(ByVal value As Boolean)
            pvIsNotSuccessfulSearchByArticleName = value
            NotifyPropertyChanged("IsNotSuccessfulSearchByArticleName")
            If IsNotSuccessfulSearchByArticleName = True Then IsSuccessfulSearchByArticleName = False
        End Set
    End Property

#End Region

#Region "Servers"
    ''' <summary>
    ''' Address of the server that takes licence requests (RequestLicense); ReadSettings sets it
    ''' from the config file.
    ''' </summary>
    Public Property LicenseServerUri As String = "http://www.orders.example/LyKassaSL/BTRF03ServiceSL"
#End Region

#Region "Jobs"
    ''' <summary>
    ''' The image that PrintPage draws. It must hold a complete image in a format Image.FromStream
    ''' can read before printing starts. The field keeps the stream; PrintPage does not close it.
    ''' </summary>
    Private pvPrintPageStream As MemoryStream

    ''' <summary>
    ''' Thread-pool job: the stock of the articles named in pGetStockInformationDoWorkEventArgs.
    ''' </summary>
    Private Sub GetStockInformationDoWork(ByVal pGetStockInformationDoWorkEventArgs As GetStockInformationDoWorkEventArgs)
        ' Passes only ArticleNames on. Any exception from GetStockInformation is not caught here
        ' and leaves this job.
        GetStockInformation(pGetStockInformationDoWorkEventArgs.ArticleNames)
    End Sub

    ''' <summary>
    ''' Searches SearchArticleCode of brand SearchTBrand as the add-article button does.
    ''' </summary>
    Private Sub ExecuteSearchArticle()
        ' A parameterless wrapper, so a command or job without arguments can run the same search
        ' as the add-article button.
        AddArticleBySearchedArticleNumber()
    End Sub

    ''' <summary>
    ''' Draws the picture PrintYQService rendered (pvPrintPageStream) on the page, as large as the
    ''' margins allow and keeping its proportions.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim lScale As Double

        ' Image.FromStream reads from the current position. Rewinding lets the same stream be
        ' printed again after an earlier read left it at the end.
        pvPrintPageStream.Position = 0
        ' The Using block disposes the image after drawing. The stream stays open because
        ' Image.FromStream needs it only while the image lives.
        Using lImage As System.Drawing.Image = System.Drawing.Image.FromStream(pvPrintPageStream)
            ' VB's / on these numbers yields a Double, so no truncation occurs. Taking the smaller
            ' ratio keeps the whole image inside the margins. For example, margins of 650x900 with
            ' a 1300x900 image give min(0.5, 1.0) = 0.5.
            lScale = Math.Min(e.MarginBounds.Width / lImage.Width, e.MarginBounds.Height / lImage.Height)
            ' Drawn from the top-left corner of the margins. With the example scale of 0.5, the
            ' 1300x900 image becomes 650x450, filling the width and leaving space below.
            e.Graphics.DrawImage(lImage, e.MarginBounds.Left, e.MarginBounds.Top, CSng(lImage.Width * lScale), CSng(lImage.Height * lScale))
        End Using
        ' Printing always stops after this one page, whatever the image size, since the image is
        ' scaled down rather than split.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Asks the server to request the stock of pArticleCollObs from the suppliers; on success the
    ''' message of the answer is the request id that BeginGetStockResults asks for later.
    ''' </summary>
    Private Function EIF00_RequestStockByArticleName_V0_impl(ByVal pArticleCollObs As ObservableCollection(Of String)) As TGLBReturnStruct
        ' Both start as Nothing so the Finally block can tell which objects were created before
        ' any failure.
        Dim lTHttpClient As Thrift.Transport.THttpClient = Nothing
        Dim lClient As BTRF03ServiceSL.Client = Nothing

        ' There is no Catch. A bad address, a transport failure or a server error propagates to
        ' the caller after the Finally block has disposed what was created.
        Try
            ' new Uri throws UriFormatException if Thrift03HttpClientUri is not a valid absolute
            ' address. In that case nothing has been created yet, so Finally disposes nothing.
            lTHttpClient = New Thrift.Transport.THttpClient(New Uri(Thrift03HttpClientUri))
            lTHttpClient.Open()
            ' The client talks Thrift's binary protocol over the opened HTTP transport. Protocol
            ' and transport must match the server's for the call to decode.
            lClient = New BTRF03ServiceSL.Client(New Thrift.Protocol.TBinaryProtocol(lTHttpClient))
            ' ToList copies the collection into a new list, so later changes to pArticleCollObs do
            ' not affect the request. A Nothing argument makes ToList throw ArgumentNullException.
            ' The value is computed before Finally runs, so it returns intact.
            Return lClient.EIF00_RequestStockByArticleName_V0(TRELCompa.fldRELUid, pArticleCollObs.ToList)
        Finally
            ' The client is disposed before the transport it wraps. This runs on success and on
            ' failure alike.
            If lClient IsNot Nothing Then lClient.Dispose()
            If lTHttpClient IsNot Nothing Then lTHttpClient.Dispose()
        End Try
    End Function
#End Region

End Class
