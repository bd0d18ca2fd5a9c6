' Defines the data shapes sent to and received from stock and token web services. The TDiederichs
' types form an XML tree: a stock request holds user credentials, a list of items and a response
' limit, and each item holds a requested quantity and warehouses, each with quantities. The stock
' result returns items of that same item type. The remaining types carry JSON login and stock
' messages, most with explicit Json.NET key names. Types inheriting GLBTypeBase report every
' assignment through NotifyPropertyChanged. The others are plain holders whose constructors call
' Clear, so their nested objects and lists start non-null.
Imports WellaVan
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports Newtonsoft.Json


Namespace TYPES.AUTOMOTIVE.WEBREQUESTS
    ''' <summary>
    ''' XmlType gives this type the XML name Item, so each entry of a request's or result's Items
    ''' list is written and read as an Item element. Its property names become the child element
    ''' names.
    ''' </summary>
    <Serializable(), XmlType("Item")>
    Public Class TDiederichsItemType
        Inherits GLBTypeBase

        Private pvWholesalerArticleNumber As String
        Public Property WholesalerArticleNumber() As String
            Get
                Return pvWholesalerArticleNumber
            End Get
            Set(ByVal value As String)
                pvWholesalerArticleNumber = value
                ' Every setter in the GLBTypeBase types calls NotifyPropertyChanged on each
                ' assignment, even when the value is unchanged. The property name is passed as a
                ' literal, so it has to follow any rename.
                Me.NotifyPropertyChanged("WholesalerArticleNumber")
            End Set
        End Property

        Private pvSupplierArticleNumber As String
        Public Property SupplierArticleNumber() As String
            Get
                Return pvSupplierArticleNumber
            End Get
            Set(ByVal value As String)
                pvSupplierArticleNumber = value
                Me.NotifyPropertyChanged("SupplierArticleNumber")
            End Set
        End Property

        ''' <summary>
        ''' Int16 limits supplier ids to -32768..32767, and a larger number in incoming XML makes
        ''' deserialization fail rather than wrap.
        ''' </summary>
        Private pvSupplierId As Int16
        Public Property SupplierId() As Int16
            Get
                Return pvSupplierId
            End Get
            Set(ByVal value As Int16)
                pvSupplierId = value
                Me.NotifyPropertyChanged("SupplierId")
            End Set
        End Property

        ''' <summary>
        ''' Serialized as its own RequestedQuantity element wrapping a Value child, because a single
        ''' property is named after itself rather than after the Quantity type name.
        ''' </summary>
        Private pvRequestedQuantity As TDiederichsQuantityType
        Public Property RequestedQuantity() As TDiederichsQuantityType
            Get
                Return pvRequestedQuantity
            End Get
            Set(ByVal value As TDiederichsQuantityType)
                pvRequestedQuantity = value
                Me.NotifyPropertyChanged("RequestedQuantity")
            End Set
        End Property

        ''' <summary>
        ''' Written as a Warehouses element containing one Warehouse element per entry, each with
        ''' its own Quantities list.
        ''' </summary>
        Private pvWarehouses As ObservableCollection(Of TDiederichsWarehouseType)
        Public Property Warehouses() As ObservableCollection(Of TDiederichsWarehouseType)
            Get
                Return pvWarehouses
            End Get
            Set(ByVal value As ObservableCollection(Of TDiederichsWarehouseType))
                pvWarehouses = value
                Me.NotifyPropertyChanged("Warehouses")
            End Set
        End Property

        ''' <summary>
        ''' Resets the item by assigning fresh objects rather than emptying the current ones. A
        ''' caller still holding the old RequestedQuantity or Warehouses list therefore keeps its
        ''' contents, and anything bound to them must react to the property notifications to follow
        ''' the new instances.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.WholesalerArticleNumber = String.Empty
            Me.SupplierId = 0
            Me.SupplierArticleNumber = String.Empty
            Me.RequestedQuantity = New TDiederichsQuantityType
            Me.Warehouses = New ObservableCollection(Of TDiederichsWarehouseType)
        End Sub
    End Class

    ''' <summary>
    ''' XmlType names this Quantity, which is the element name each entry of a Warehouse's
    ''' Quantities list takes. Value is Decimal, so a fractional amount such as 2.5 round-trips
    ''' exactly.
    ''' </summary>
    <Serializable(), XmlType(TypeName:="Quantity")>
    Public Class TDiederichsQuantityType
        Inherits GLBTypeBase

        Private pvValue As Decimal
        Public Property Value() As Decimal
            Get
                Return pvValue
            End Get
            Set(ByVal value As Decimal)
                pvValue = value
                Me.NotifyPropertyChanged("Value")
            End Set
        End Property

        Public Overrides Sub Clear()
            Me.Value = 0
        End Sub

    End Class

    ''' <summary>
    ''' Only SoapType and SoapElement attributes shape this type, and those take effect only when it
    ''' is mapped through the SOAP-encoded reflection importer. A plain XmlSerializer writes it
    ''' under the property name responseLimit, with its members as child elements.
    ''' </summary>
    <Serializable(), SoapType(TypeName:="responseLimit")>
    Public Class TDiederichsResponseLimitType
        Inherits GLBTypeBase

        Private pvIsResponseBounded As Boolean
        <System.Xml.Serialization.SoapElementAttribute(IsNullable:=True)>
        Public Property IsResponseBounded() As Boolean
            Get
                Return pvIsResponseBounded
            End Get
            Set(ByVal value As Boolean)
                pvIsResponseBounded = value
                Me.NotifyPropertyChanged("IsResponseBounded")
            End Set
        End Property

        Private pvResponseMax As Integer
        <System.Xml.Serialization.SoapElementAttribute(IsNullable:=True)>
        Public Property ResponseMax() As Integer
            Get
                Return pvResponseMax
            End Get
            Set(ByVal value As Integer)
                pvResponseMax = value
                Me.NotifyPropertyChanged("ResponseMax")
            End Set
        End Property

        Private pvNumberOfRequestedItems As Integer
        <System.Xml.Serialization.SoapElementAttribute(IsNullable:=True)>
        Public Property NumberOfRequestedItems() As Integer
            Get
                Return pvNumberOfRequestedItems
            End Get
            Set(ByVal value As Integer)
                pvNumberOfRequestedItems = value
                Me.NotifyPropertyChanged("NumberOfRequestedItems")
            End Set
        End Property


        ''' <summary>
        ''' Zeroes all three fields. With IsResponseBounded False and ResponseMax 0, the limit
        ''' object still exists and is serialized with those values.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.IsResponseBounded = False
            Me.ResponseMax = 0
            Me.NumberOfRequestedItems = 0
        End Sub
    End Class

    ''' <summary>
    ''' Root of the outgoing stock query. XmlRoot makes a plain XmlSerializer write it as a
    ''' GetArticleInformation element in the namespace named in the attribute, with User, Items and
    ''' responseLimit as children. The SoapType attribute sets the type name and namespace used for
    ''' SOAP-encoded mapping.
    ''' </summary>
    <Serializable(), System.Xml.Serialization.XmlRoot(ElementName:="GetArticleInformation", Namespace:="DVSE")>
    <System.Xml.Serialization.SoapType(TypeName:="TDiederichsStockRequestType", Namespace:="DVSE")>
    Public Class TDiederichsStockRequestType
        Inherits GLBTypeBase

        Private pvUser As TDiederichsUserType
        Public Property User() As TDiederichsUserType
            Get
                Return pvUser
            End Get
            Set(ByVal value As TDiederichsUserType)
                pvUser = value
                Me.NotifyPropertyChanged("User")
            End Set
        End Property

        Private pvItems As ObservableCollection(Of TDiederichsItemType)
        Public Property Items() As ObservableCollection(Of TDiederichsItemType)
            Get
                Return pvItems
            End Get
            Set(ByVal value As ObservableCollection(Of TDiederichsItemType))
                pvItems = value
                Me.NotifyPropertyChanged("Items")
            End Set
        End Property

        Private pvresponseLimit As TDiederichsResponseLimitType
        Public Property responseLimit() As TDiederichsResponseLimitType
            Get
                Return pvresponseLimit
            End Get
            Set(ByVal value As TDiederichsResponseLimitType)
                pvresponseLimit = value
                Me.NotifyPropertyChanged("responseLimit")
            End Set
        End Property

        ''' <summary>
        ''' Builds a complete empty tree in one call: a blank user, an empty item list and a zeroed
        ''' limit. After Clear, setting User.CustomerId or responseLimit.ResponseMax works without
        ''' any New calls, while Items starts with zero entries.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.User = New TDiederichsUserType
            Me.Items = New ObservableCollection(Of TDiederichsItemType)
            Me.responseLimit = New TDiederichsResponseLimitType
        End Sub
    End Class

    ''' <summary>
    ''' Incoming result: XmlRoot lets XmlSerializer read a document whose root is
    ''' GetArticleInformationResult, and the Items list is filled from its Item children.
    ''' </summary>
    <Serializable(), XmlRoot(ElementName:="GetArticleInformationResult"), XmlType("GetArticleInformationResult")>
    Public Class TDiederichsStockResultType
        Inherits GLBTypeBase

        Private pvItems As ObservableCollection(Of TDiederichsItemType)
        Public Property Items() As ObservableCollection(Of TDiederichsItemType)
            Get
                Return pvItems
            End Get
            Set(ByVal value As ObservableCollection(Of TDiederichsItemType))
                pvItems = value
                Me.NotifyPropertyChanged("Items")
            End Set
        End Property

        ''' <summary>
        ''' Replaces Items with a new empty list and raises the Items notification.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.Items = New ObservableCollection(Of TDiederichsItemType)
        End Sub
    End Class

    ''' <summary>
    ''' Carries the credentials sent as the User element of a stock request. With no XmlType, its
    ''' members are written under their property names CustomerId, Password and Username.
    ''' </summary>
    <Serializable()>
    Public Class TDiederichsUserType
        Inherits GLBTypeBase

        Private pvCustomerId As String
        Public Property CustomerId() As String
            Get
                Return pvCustomerId
            End Get
            Set(ByVal value As String)
                pvCustomerId = value
                Me.NotifyPropertyChanged("CustomerId")
            End Set
        End Property

        Private pvPassword As String
        Public Property Password() As String
            Get
                Return pvPassword
            End Get
            Set(ByVal value As String)
                pvPassword = value
                Me.NotifyPropertyChanged("Password")
            End Set
        End Property

        Private pvUsername As String
        Public Property Username() As String
            Get
                Return pvUsername
            End Get
            Set(ByVal value As String)
                pvUsername = value
                Me.NotifyPropertyChanged("Username")
            End Set
        End Property

        ''' <summary>
        ''' Sets all three to String.Empty, so a cleared user serializes as empty elements instead
        ''' of leaving them out.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.CustomerId = String.Empty
            Me.Password = String.Empty
            Me.Username = String.Empty
        End Sub
    End Class

    ''' <summary>
    ''' XmlType names each entry Warehouse inside an item's Warehouses list; its only content is a
    ''' Quantities list of Quantity elements.
    ''' </summary>
    <Serializable(), XmlType("Warehouse")>
    Public Class TDiederichsWarehouseType
        Inherits GLBTypeBase

        Private pvQuantities As ObservableCollection(Of TDiederichsQuantityType)
        Public Property Quantities() As ObservableCollection(Of TDiederichsQuantityType)
            Get
                Return pvQuantities
            End Get
            Set(ByVal value As ObservableCollection(Of TDiederichsQuantityType))
                pvQuantities = value
                Me.NotifyPropertyChanged("Quantities")
            End Set
        End Property

        Public Overrides Sub Clear()
            Me.Quantities = New ObservableCollection(Of TDiederichsQuantityType)
        End Sub
    End Class

    'Class to Login On Lexmond System
    Public Class TLexmondLoginRequestType
        ''' <summary>
        ''' Runs Clear at construction so all three values are String.Empty. Json.NET then writes an
        ''' untouched instance as {"client_id":"","client_secret":"","grant_type":""}.
        ''' </summary>
        Public Sub New()
            Clear()
        End Sub

        Private pvClientId As String
        ''' <summary>
        ''' The JsonProperty names are the OAuth 2.0 client credential fields, and the VB property
        ''' names never reach the wire. These setters raise no change notification because the class
        ''' does not inherit GLBTypeBase.
        ''' </summary>
        <JsonProperty("client_id")>
        Public Property ClientId() As String
            Get
                Return pvClientId
            End Get
            Set(ByVal value As String)
                pvClientId = value
            End Set
        End Property

        Private pvClientSecret As String
        <JsonProperty("client_secret")>
        Public Property ClientSecret() As String
            Get
                Return pvClientSecret
            End Get
            Set(ByVal value As String)
                pvClientSecret = value
            End Set
        End Property

        Private pvGrantType As String
        <JsonProperty("grant_type")>
        Public Property GrantType() As String
            Get
                Return pvGrantType
            End Get
            Set(ByVal value As String)
                pvGrantType = value
            End Set
        End Property

        Public Sub Clear()
            Me.ClientId = String.Empty
            Me.ClientSecret = String.Empty
            Me.GrantType = String.Empty
        End Sub
    End Class

    'Class to Request Stock On Remante System
    Public Class TRemanteStockResponseType
        ''' <summary>
        ''' Constructing runs Clear, which also builds an empty TStockResponse. If Json.NET fills an
        ''' instance from a reply that lacks the stockresponse key, TStockResponse stays an empty
        ''' object instead of Nothing.
        ''' </summary>
        Public Sub New()
            Clear()
        End Sub

        Private pvErrorCode As Integer
        <JsonProperty("username")>
        Public Property Errorcode() As Integer
            Get
                Return pvErrorCode
            End Get
            Set(ByVal value As Integer)
                pvErrorCode = value
            End Set
        End Property

        Private pvErrorMsg As String
        <JsonProperty("password")>
        Public Property ErrorMsg() As String
            Get
                Return pvErrorMsg
            End Get
            Set(ByVal value As String)
                pvErrorMsg = value
            End Set
        End Property

        Private pvTStockResponse As TStockResponseType
        <JsonProperty("stockresponse")>
        Public Property TStockResponse() As TStockResponseType
            Get
                Return pvTStockResponse
            End Get
            Set(ByVal value As TStockResponseType)
                pvTStockResponse = value
            End Set
        End Property

        ''' <summary>
        ''' Each assignment is independent of the others. TStockResponse gets a new
        ''' TStockResponseType whose own constructor empties its item list.
        ''' </summary>
        Public Sub Clear()
            Me.Errorcode = 0
            Me.ErrorMsg = String.Empty
            Me.TStockResponse = New TStockResponseType
        End Sub
    End Class

    ''' <summary>
    ''' Wraps the items list under the JSON key items. The constructor's Clear guarantees the list
    ''' exists, so code can iterate it even when the reply held no items.
    ''' </summary>
    Public Class TStockResponseType
        Public Sub New()
            Clear()
        End Sub

        Private pvRemanteItemCollObs As ObservableCollection(Of TRemanteItemType)
        <JsonProperty("items")>
        Public Property RemanteItemCollObs() As ObservableCollection(Of TRemanteItemType)
            Get
                Return pvRemanteItemCollObs
            End Get
            Set(ByVal value As ObservableCollection(Of TRemanteItemType))
                pvRemanteItemCollObs = value
            End Set
        End Property

        Public Sub Clear()
            Me.RemanteItemCollObs = New ObservableCollection(Of TRemanteItemType)
        End Sub
    End Class

    ''' <summary>
    ''' Outgoing stock query. Because each constructor in the chain runs Clear, a new instance
    ''' serializes as {"username":"","password":"","stockrequest":{"items":[]}}. Callers add
    ''' TRemanteItemType entries to StockRequest.RemanteItemCollObs.
    ''' </summary>
    Public Class TRemanteStockRequestType

        Public Sub New()
            Clear()
        End Sub

        Private pvUsername As String
        <JsonProperty("username")>
        Public Property Username() As String
            Get
                Return pvUsername
            End Get
            Set(ByVal value As String)
                pvUsername = value
            End Set
        End Property

        Private pvPassword As String
        <JsonProperty("password")>
        Public Property Password() As String
            Get
                Return pvPassword
            End Get
            Set(ByVal value As String)
                pvPassword = value
            End Set
        End Property

        Private pvStockRequest As TStockRequestType
        <JsonProperty("stockrequest")>
        Public Property StockRequest() As TStockRequestType
            Get
                Return pvStockRequest
            End Get
            Set(ByVal value As TStockRequestType)
                pvStockRequest = value
            End Set
        End Property

        Public Sub Clear()
            Me.Username = String.Empty
            Me.Password = String.Empty
            Me.StockRequest = New TStockRequestType
        End Sub
    End Class

    ''' <summary>
    ''' Holds the requested items under the JSON key items. Clear assigns a new list, so a caller
    ''' that kept the previous one keeps its old entries.
    ''' </summary>
    Public Class TStockRequestType
        Public Sub New()
            Clear()
        End Sub

        Private pvRemanteItemCollObs As ObservableCollection(Of TRemanteItemType)
        <JsonProperty("items")>
        Public Property RemanteItemCollObs() As ObservableCollection(Of TRemanteItemType)
            Get
                Return pvRemanteItemCollObs
            End Get
            Set(ByVal value As ObservableCollection(Of TRemanteItemType))
                pvRemanteItemCollObs = value
            End Set
        End Property

        Public Sub Clear()
            Me.RemanteItemCollObs = New ObservableCollection(Of TRemanteItemType)
        End Sub
    End Class

    ''' <summary>
    ''' One article line, used both in TStockRequestType and in TStockResponseType. Number holds the
    ''' article number, while Amount, Available and Existing map to the amount, available and
    ''' existing keys.
    ''' </summary>
    Public Class TRemanteItemType
        Public Sub New()
            Clear()
        End Sub

        Private pvAmount As Integer
        <JsonProperty("amount")>
        Public Property Amount() As Integer
            Get
                Return pvAmount
            End Get
            Set(ByVal value As Integer)
                pvAmount = value
            End Set
        End Property

        Private pvAvailable As Integer
        <JsonProperty("available")>
        Public Property Available() As Integer
            Get
                Return pvAvailable
            End Get
            Set(ByVal value As Integer)
                pvAvailable = value
            End Set
        End Property

        Private pvExisting As Boolean
        <JsonProperty("existing")>
        Public Property Existing() As Boolean
            Get
                Return pvExisting
            End Get
            Set(ByVal value As Boolean)
                pvExisting = value
            End Set
        End Property

        Private pvNumber As String
        <JsonProperty("number")>
        Public Property Number() As String
            Get
                Return pvNumber
            End Get
            Set(ByVal value As String)
                pvNumber = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults are 0, 0, False and String.Empty, so an item with only Number set still sends
        ''' all four keys, e.g. {"amount":0,"available":0,"existing":false,"number":"X"}.
        ''' </summary>
        Public Sub Clear()
            Me.Amount = 0
            Me.Available = 0
            Me.Existing = False
            Me.Number = String.Empty
        End Sub
    End Class

    'Class to Request Stock On Lexmond System
    Public Class TLexmondStockResponseType
        ''' <summary>
        ''' Reply to a product stock query, where products arrive as ProductResponseType entries.
        ''' The empty list built by the constructor remains when the products key is absent.
        ''' </summary>
        Public Sub New()
            Clear()
        End Sub

        Private pvProducts As ObservableCollection(Of ProductResponseType)
        <JsonProperty("products")>
        Public Property Products() As ObservableCollection(Of ProductResponseType)
            Get
                Return pvProducts
            End Get
            Set(ByVal value As ObservableCollection(Of ProductResponseType))
                pvProducts = value
            End Set
        End Property

        Public Sub Clear()
            Me.Products = New ObservableCollection(Of ProductResponseType)
        End Sub
    End Class

    Public Class ProductResponseType
        Public Sub New()
            Clear()
        End Sub

        Private pvProduct As String
        <JsonProperty("product")>
        Public Property Product() As String
            Get
                Return pvProduct
            End Get
            Set(ByVal value As String)
                pvProduct = value
            End Set
        End Property

        ''' <summary>
        ''' Stock is held as a String, so any numeric use needs parsing by the caller.
        ''' </summary>
        Private pvStock As String
        <JsonProperty("stock")>
        Public Property Stock() As String
            Get
                Return pvStock
            End Get
            Set(ByVal value As String)
                pvStock = value
            End Set
        End Property

        Public Sub Clear()
            Me.Product = String.Empty
            Me.Stock = String.Empty
        End Sub
    End Class

    ''' <summary>
    ''' Outgoing product stock query: a fresh instance serializes as {"products":[]}, and each added
    ''' ProductRequestType adds an object with a productId key.
    ''' </summary>
    Public Class TLexmondStockRequestType

        Public Sub New()
            Clear()
        End Sub

        Private pvProducts As ObservableCollection(Of ProductRequestType)
        <JsonProperty("products")>
        Public Property Products() As ObservableCollection(Of ProductRequestType)
            Get
                Return pvProducts
            End Get
            Set(ByVal value As ObservableCollection(Of ProductRequestType))
                pvProducts = value
            End Set
        End Property

        Public Sub Clear()
            Me.Products = New ObservableCollection(Of ProductRequestType)
        End Sub
    End Class

    Public Class ProductRequestType
        Public Sub New()
            Clear()
        End Sub

        Private pvProductId As String
        <JsonProperty("productId")>
        Public Property ProductId() As String
            Get
                Return pvProductId
            End Get
            Set(ByVal value As String)
                pvProductId = value
            End Set
        End Property

        Public Sub Clear()
            Me.ProductId = String.Empty
        End Sub
    End Class

    'Class for Response from Lexmond Token Request
    Public Class TLexmondLoginResponseType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Calls the overriding Clear so the token fields start empty and DateNewTokenNeeded starts
        ''' at DateTime.MinValue before any reply is read into the instance.
        ''' </summary>
        Public Sub New()
            Clear()
        End Sub

        Private pvAccessToken As String
        <JsonProperty("access_token")>
        Public Property AccessToken() As String
            Get
                Return pvAccessToken
            End Get
            Set(ByVal value As String)
                pvAccessToken = value
                Me.NotifyPropertyChanged("AccessToken")
            End Set
        End Property

        Private pvExpiresIn As Integer
        ''' <summary>
        ''' expires_in follows the OAuth 2.0 token response and is a lifetime in seconds, so 3600
        ''' means one hour from issue. It is stored here only as the raw number.
        ''' </summary>
        <JsonProperty("expires_in")>
        Public Property ExpiresIn() As Integer
            Get
                Return pvExpiresIn
            End Get
            Set(ByVal value As Integer)
                pvExpiresIn = value
                Me.NotifyPropertyChanged("ExpiresIn")
            End Set
        End Property

        Private pvScope As String
        <JsonProperty("scope")>
        Public Property Scope() As String
            Get
                Return pvScope
            End Get
            Set(ByVal value As String)
                pvScope = value
                Me.NotifyPropertyChanged("Scope")
            End Set
        End Property

        Private pvTokenType As String
        <JsonProperty("token_type")>
        Public Property TokenType() As String
            Get
                Return pvTokenType
            End Get
            Set(ByVal value As String)
                pvTokenType = value
                Me.NotifyPropertyChanged("TokenType")
            End Set
        End Property

        ''' <summary>
        ''' Has no JsonProperty attribute, so it is not mapped to any of the reply's snake_case
        ''' fields. It is kept alongside the token and, like the other properties, raises a
        ''' notification when assigned.
        ''' </summary>
        Private pvDateNewTokenNeeded As DateTime
        Public Property DateNewTokenNeeded() As DateTime
            Get
                Return pvDateNewTokenNeeded
            End Get
            Set(ByVal value As DateTime)
                pvDateNewTokenNeeded = value
                Me.NotifyPropertyChanged("DateNewTokenNeeded")
            End Set
        End Property

        ''' <summary>
        ''' Resets to empty strings, zero and DateTime.MinValue. MinValue is earlier than any real
        ''' date, so comparing it with the current time reports it as already past.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.AccessToken = String.Empty
            Me.ExpiresIn = 0
            Me.Scope = String.Empty
            Me.TokenType = String.Empty
            Me.DateNewTokenNeeded = DateTime.MinValue
        End Sub
    End Class

    ''' <summary>
    ''' Token reply with lowercase property names and no JsonProperty attributes, so Json.NET
    ''' matches incoming keys such as token and expires against the property names themselves. Like
    ''' the other login response, it keeps a DateNewTokenNeeded value outside the reply fields.
    ''' </summary>
    Public Class TFebestLoginResponseType
        Inherits GLBTypeBase

        Public Sub New()
            Clear()
        End Sub

        Private pvtokenName As String
        Public Property tokenName() As String
            Get
                Return pvtokenName
            End Get
            Set(ByVal value As String)
                pvtokenName = value
                Me.NotifyPropertyChanged("tokenName")
            End Set
        End Property

        Private pvtokenType As String
        Public Property tokenType() As String
            Get
                Return pvtokenType
            End Get
            Set(ByVal value As String)
                pvtokenType = value
                Me.NotifyPropertyChanged("tokenType")
            End Set
        End Property

        Private pvtoken As String
        Public Property token() As String
            Get
                Return pvtoken
            End Get
            Set(ByVal value As String)
                pvtoken = value
                Me.NotifyPropertyChanged("token")
            End Set
        End Property

        ''' <summary>
        ''' expires stays a String, so any date or number it holds has to be parsed by the caller.
        ''' </summary>
        Private pvexpires As String
        Public Property expires() As String
            Get
                Return pvexpires
            End Get
            Set(ByVal value As String)
                pvexpires = value
                Me.NotifyPropertyChanged("expires")
            End Set
        End Property

        Private pvDateNewTokenNeeded As DateTime
        Public Property DateNewTokenNeeded() As DateTime
            Get
                Return pvDateNewTokenNeeded
            End Get
            Set(ByVal value As DateTime)
                pvDateNewTokenNeeded = value
                Me.NotifyPropertyChanged("DateNewTokenNeeded")
            End Set
        End Property

        ''' <summary>
        ''' Matches the other login response's Clear: four empty strings, plus DateTime.MinValue for
        ''' DateNewTokenNeeded.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.tokenName = String.Empty
            Me.tokenType = String.Empty
            Me.token = String.Empty
            Me.expires = String.Empty
            Me.DateNewTokenNeeded = DateTime.MinValue
        End Sub
    End Class
End Namespace
