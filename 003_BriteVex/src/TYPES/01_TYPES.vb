' Declares data holders for purchase import rows, filter display entries and article sale info,
' plus collections of them and an event-args class for article requests. The three holders derive
' from GLBTypeBase. Every property setter in them stores the value and then calls the base
' NotifyPropertyChanged with the property name. Each holder overrides Clear to assign defaults
' through those same setters. Plain Collection and ObservableCollection subclasses wrap the
' purchase import and filter display holders, so callers pick between silent storage and
' change-raising storage. The event-args class sets itself up in its constructor and does not use
' the notification base.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports WellaVan.CLS
Imports WellaVan.ENU
Imports WellaVan.TYPES
Imports LyMNM_TYPES.TYPES
Imports BriteVex.EXT
Imports BriteVex.ENUMS

Namespace TYPES

    ''' <summary>
    ''' Holds one purchase import line as plain values: article identity strings, supplier id and
    ''' name, a message, and four Decimal amounts. No setter validates, trims or derives anything,
    ''' so whatever the importer assigns is kept as given.
    ''' </summary>
    Public Class PurchaseImportType
        Inherits GLBTypeBase

        ''' <summary>
        ''' In the shown code these backing fields are written only through the matching properties.
        ''' Assigning a field directly would skip the change notification.
        ''' </summary>
        Private pvArticleName As String
        Private pvBarcode As String
        Private pvBrand As String
        Private pvBrandShortCode As String
        Private pvCurrency As String
        Private pvDescription1_Def As String
        Private pvDescription2_Def As String
        Private pvDescription3_Def As String
        Private pvDimension As String
        ''' <summary>
        ''' Until Clear or a setter runs, the Decimal fields are zero, the Long is 0, and every
        ''' String field is Nothing rather than an empty string, so code reading a fresh instance
        ''' must allow for Nothing.
        ''' </summary>
        Private pvDiscountPerc As Decimal
        Private pvMessage As String
        Private pvNetPrice As Decimal
        Private pvOrderQuantity As Decimal
        Private pvPartNumber As String
        Private pvSupplPartNumber As String
        Private pvPurchaseTotalCost As Decimal
        Private pvSupplierId As Long
        Private pvSupplierName As String

        Property ArticleName As String
            Get
                Return pvArticleName
            End Get
            Set(value As String)
                pvArticleName = value
                ' Each setter passes its property name as a literal string. Renaming a property
                ' means updating its literal too, or notifications keep going out under the old
                ' name.
                MyBase.NotifyPropertyChanged("ArticleName")
            End Set
        End Property

        Property Barcode As String
            Get
                Return pvBarcode
            End Get
            Set(value As String)
                pvBarcode = value
                MyBase.NotifyPropertyChanged("Barcode")
            End Set
        End Property

        Property Brand As String
            Get
                Return pvBrand
            End Get
            Set(value As String)
                pvBrand = value
                MyBase.NotifyPropertyChanged("Brand")
            End Set
        End Property

        Property BrandShortCode As String
            Get
                Return pvBrandShortCode
            End Get
            Set(value As String)
                pvBrandShortCode = value
                MyBase.NotifyPropertyChanged("BrandShortCode")
            End Set
        End Property

        Property Currency As String
            Get
                Return pvCurrency
            End Get
            Set(value As String)
                pvCurrency = value
                MyBase.NotifyPropertyChanged("Currency")
            End Set
        End Property

        Property Description1_Def As String
            Get
                Return pvDescription1_Def
            End Get
            Set(value As String)
                pvDescription1_Def = value
                MyBase.NotifyPropertyChanged("Description1_Def")
            End Set
        End Property

        Property Description2_Def As String
            Get
                Return pvDescription2_Def
            End Get
            Set(value As String)
                pvDescription2_Def = value
                MyBase.NotifyPropertyChanged("Description2_Def")
            End Set
        End Property

        Property Description3_Def As String
            Get
                Return pvDescription3_Def
            End Get
            Set(value As String)
                pvDescription3_Def = value
                MyBase.NotifyPropertyChanged("Description3_Def")
            End Set
        End Property

        Property Dimension As String
            Get
                Return pvDimension
            End Get
            Set(value As String)
                pvDimension = value
                MyBase.NotifyPropertyChanged("Dimension")
            End Set
        End Property

        Property DiscountPerc As Decimal
            Get
                Return pvDiscountPerc
            End Get
            Set(value As Decimal)
                pvDiscountPerc = value
                MyBase.NotifyPropertyChanged("DiscountPerc")
            End Set
        End Property

        Property Message As String
            Get
                Return pvMessage
            End Get
            Set(value As String)
                pvMessage = value
                MyBase.NotifyPropertyChanged("Message")
            End Set
        End Property

        Property NetPrice As Decimal
            Get
                Return pvNetPrice
            End Get
            Set(value As Decimal)
                pvNetPrice = value
                MyBase.NotifyPropertyChanged("NetPrice")
            End Set
        End Property

        Property OrderQuantity As Decimal
            Get
                Return pvOrderQuantity
            End Get
            Set(value As Decimal)
                pvOrderQuantity = value
                MyBase.NotifyPropertyChanged("OrderQuantity")
            End Set
        End Property

        Property PartNumber As String
            Get
                Return pvPartNumber
            End Get
            Set(value As String)
                pvPartNumber = value
                MyBase.NotifyPropertyChanged("PartNumber")
            End Set
        End Property

        Property SupplPartNumber As String
            Get
                Return pvSupplPartNumber
            End Get
            Set(value As String)
                pvSupplPartNumber = value
                MyBase.NotifyPropertyChanged("SupplPartNumber")
            End Set
        End Property

        ''' <summary>
        ''' This value is stored independently. Setting NetPrice, OrderQuantity or DiscountPerc does
        ''' not recompute it, so a caller that changes those must set this too if it needs to stay
        ''' in step.
        ''' </summary>
        Property PurchaseTotalCost As Decimal
            Get
                Return pvPurchaseTotalCost
            End Get
            Set(value As Decimal)
                pvPurchaseTotalCost = value
                MyBase.NotifyPropertyChanged("PurchaseTotalCost")
            End Set
        End Property

        Property SupplierId As Long
            Get
                Return pvSupplierId
            End Get
            Set(value As Long)
                pvSupplierId = value
                MyBase.NotifyPropertyChanged("SupplierId")
            End Set
        End Property

        Property SupplierName As String
            Get
                Return pvSupplierName
            End Get
            Set(value As String)
                pvSupplierName = value
                MyBase.NotifyPropertyChanged("SupplierName")
            End Set
        End Property

        ''' <summary>
        ''' Resets by assigning through the properties rather than the fields, so each reset value
        ''' raises its own notification. Strings become String.Empty rather than Nothing, and
        ''' numbers become zero.
        ''' </summary>
        Public Overrides Sub Clear()

            Me.ArticleName = String.Empty
            Me.Barcode = String.Empty
            Me.Brand = String.Empty
            Me.BrandShortCode = String.Empty
            Me.Currency = String.Empty
            Me.Description1_Def = String.Empty
            Me.Description2_Def = String.Empty
            Me.Description3_Def = String.Empty
            Me.Dimension = String.Empty
            Me.DiscountPerc = Decimal.Zero
            Me.Message = String.Empty
            Me.NetPrice = Decimal.Zero
            Me.OrderQuantity = Decimal.Zero
            Me.PartNumber = String.Empty
            Me.PurchaseTotalCost = Decimal.Zero
            Me.SupplierId = 0
            Me.SupplierName = String.Empty

        End Sub

    End Class

    ''' <summary>
    ''' A plain Collection raises no events when items are added or removed. It suits building a
    ''' batch in code that nothing is bound to.
    ''' </summary>
    Public Class PurchaseImportCollType
        Inherits Collection(Of PurchaseImportType)

    End Class

    ''' <summary>
    ''' ObservableCollection raises CollectionChanged on add, remove, replace and clear, which suits
    ''' a bound list. Edits to an item's own properties reach listeners only through that item's
    ''' notification, not through this collection.
    ''' </summary>
    Public Class PurchaseImportCollObsType
        Inherits ObservableCollection(Of PurchaseImportType)
    End Class

    ''' <summary>
    ''' Carries a requested article id and an article object to event handlers. Unlike the
    ''' GLBTypeBase types here, its auto-properties raise no change notification when set.
    ''' </summary>
    Public Class TARTAlterAddRequestArticleEventArgsType
        Inherits EventArgs

        Property RequestedArticleId As Long
        Property ARTArtic As TARTArticExt

        ''' <summary>
        ''' Calling Clear here ensures ARTArtic holds an instance immediately after construction.
        ''' Handlers can read it without a Nothing check unless something later assigns Nothing.
        ''' </summary>
        Public Sub New()
            Clear()
        End Sub

        ''' <summary>
        ''' This Clear is a plain method, not an override, because EventArgs declares no Clear.
        ''' </summary>
        Public Sub Clear()
            Me.RequestedArticleId = 0
            ' Replaces the article object instead of resetting it. Any reference a handler kept to
            ' the previous TARTArticExt still sees its old data.
            Me.ARTArtic = New TARTArticExt()
        End Sub

    End Class

    ''' <summary>
    ''' A non-observable list of filter display entries, paired with the observable variant below
    ''' for bound views.
    ''' </summary>
    Public Class TARTFilterDisplayCollType
        Inherits Collection(Of TARTFilterDisplayType)

    End Class

    Public Class TARTFilterDisplayCollObsType
        Inherits ObservableCollection(Of TARTFilterDisplayType)
    End Class

    ''' <summary>
    ''' Describes one filter display entry: a header, a display text, the name of a field to show
    ''' and a TARTArticKeyEnum index. It uses the same store-then-notify setter pattern as the
    ''' purchase import holder.
    ''' </summary>
    Public Class TARTFilterDisplayType
        Inherits GLBTypeBase

        Private pvHeader As String
        Private pvText As String
        Private pvFieldNameToShow As String
        ''' <summary>
        ''' Before Clear runs, this field holds the enum's zero value. Clear sets it explicitly to
        ''' TARTArticKeyEnum.None instead of relying on that default.
        ''' </summary>
        Private pvIndex As TARTArticKeyEnum

        Property Text As String
            Get
                Return pvText
            End Get
            Set(value As String)
                pvText = value
                MyBase.NotifyPropertyChanged("Text")
            End Set
        End Property

        Property FieldNameToShow As String
            Get
                Return pvFieldNameToShow
            End Get
            Set(value As String)
                pvFieldNameToShow = value
                MyBase.NotifyPropertyChanged("FieldNameToShow")
            End Set
        End Property

        Property Header As String
            Get
                Return pvHeader
            End Get
            Set(value As String)
                pvHeader = value
                MyBase.NotifyPropertyChanged("Header")
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts any TARTArticKeyEnum value, including None, with no range check.
        ''' </summary>
        Property Index As TARTArticKeyEnum
            Get
                Return pvIndex
            End Get
            Set(value As TARTArticKeyEnum)
                pvIndex = value
                MyBase.NotifyPropertyChanged("Index")
            End Set
        End Property

        ''' <summary>
        ''' Each assignment goes through its setter, so clearing raises four notifications, one per
        ''' property.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.Header = String.Empty
            Me.Text = String.Empty
            Me.FieldNameToShow = String.Empty
            Me.Index = TARTArticKeyEnum.None
        End Sub

    End Class

    ''' <summary>
    ''' Holds a name with a Decimal quantity and an Integer customer count. Quantity can carry
    ''' fractions, while CustomerQuantity counts whole units.
    ''' </summary>
    Public Class TArticleSaleInfoType
        Inherits GLBTypeBase

        Private pvName As String
        Private pvQuantity As Decimal
        ''' <summary>
        ''' CategoryDate is kept as a String, so this class does no date parsing or validation.
        ''' Callers decide its format and must parse it themselves if they need a date.
        ''' </summary>
        Private pvCategoryDate As String
        Private pvCustomerQuantity As Integer

        Property Name As String
            Get
                Return pvName
            End Get
            Set(value As String)
                pvName = value
                MyBase.NotifyPropertyChanged("Name")
            End Set
        End Property

        Property Quantity As Decimal
            Get
                Return pvQuantity
            End Get
            Set(value As Decimal)
                pvQuantity = value
                MyBase.NotifyPropertyChanged("Quantity")
            End Set
        End Property

        Property CategoryDate As String
            Get
                Return pvCategoryDate
            End Get
            Set(value As String)
                pvCategoryDate = value
                MyBase.NotifyPropertyChanged("CategoryDate")
            End Set
        End Property

        Property CustomerQuantity As Integer
            Get
                Return pvCustomerQuantity
            End Get
            Set(value As Integer)
                pvCustomerQuantity = value
                MyBase.NotifyPropertyChanged("CustomerQuantity")
            End Set
        End Property

        ''' <summary>
        ''' Resets name and date text to String.Empty and both quantities to zero, each through its
        ''' setter so listeners are notified of the reset.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.Name = String.Empty
            Me.Quantity = Decimal.Zero
            Me.CategoryDate = String.Empty
            Me.CustomerQuantity = 0
        End Sub

    End Class

End Namespace
