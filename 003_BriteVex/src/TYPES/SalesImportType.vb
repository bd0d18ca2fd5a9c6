#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports WellaVan
#End Region
Namespace TYPES

    ''' <summary>
    ''' One row of a sales import with brand, part number, price, quantity and region, plus a
    ''' Message for the row.
    ''' </summary>
    Public Class SalesImportType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Fields are not set here, so until a setter or Clear runs, the string properties return
        ''' Nothing, and CheckBoxStatus, OrderQuantity and SalesPrice return zero.
        ''' </summary>
        Public Sub New()        'Required to support serialization
        End Sub

        Private pvArticleName As String
        Public Property ArticleName() As String
            Get
                Return pvArticleName
            End Get
            Set(ByVal value As String)
                pvArticleName = value
                ' The name passed must match the property name exactly, or listeners keyed on
                ' "ArticleName" miss the change. The notification is raised on every assignment,
                ' even when the new value equals the old one.
                Me.NotifyPropertyChanged("ArticleName")
            End Set
        End Property

        Private pvBrand As String
        Public Property Brand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal value As String)
                pvBrand = value
                ' As with ArticleName, the value is stored first and then notified, so a handler
                ' that reads Brand during the notification already sees the new value.
                Me.NotifyPropertyChanged("Brand")
            End Set
        End Property

        Private pvBrandShortCode As String
        Public Property BrandShortCode() As String
            Get
                Return pvBrandShortCode
            End Get
            Set(ByVal value As String)
                pvBrandShortCode = value
                Me.NotifyPropertyChanged("BrandShortCode")
            End Set
        End Property

        ''' <summary>
        ''' This is an Int16, so values are limited to -32768 through 32767.
        ''' </summary>
        Private pvCheckBoxStatus As Int16
        Public Property CheckBoxStatus() As Int16
            Get
                Return pvCheckBoxStatus
            End Get
            Set(ByVal value As Int16)
                pvCheckBoxStatus = value
                Me.NotifyPropertyChanged("CheckBoxStatus")
            End Set
        End Property

        Private pvCurrency As String
        Public Property Currency() As String
            Get
                Return pvCurrency
            End Get
            Set(ByVal value As String)
                pvCurrency = value
                Me.NotifyPropertyChanged("Currency")
            End Set
        End Property

        Private pvMessage As String
        Public Property Message() As String
            Get
                Return pvMessage
            End Get
            Set(ByVal value As String)
                pvMessage = value
                Me.NotifyPropertyChanged("Message")
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps amounts exact in base 10, so 0.1 plus 0.2 gives exactly 0.3, unlike
        ''' Double.
        ''' </summary>
        Private pvOrderQuantity As Decimal
        ''' <summary>
        ''' No range check is made, so negative or fractional quantities such as 2.5 are stored as
        ''' given.
        ''' </summary>
        Public Property OrderQuantity() As Decimal
            Get
                Return pvOrderQuantity
            End Get
            Set(ByVal value As Decimal)
                pvOrderQuantity = value
                Me.NotifyPropertyChanged("OrderQuantity")
            End Set
        End Property

        Private pvPartNumber As String
        Public Property PartNumber() As String
            Get
                Return pvPartNumber
            End Get
            Set(ByVal value As String)
                pvPartNumber = value
                Me.NotifyPropertyChanged("PartNumber")
            End Set
        End Property

        Private pvRegionCode As String
        ''' <summary>
        ''' Any string is stored; no format or length is enforced.
        ''' </summary>
        Public Property RegionCode() As String
            Get
                Return pvRegionCode
            End Get
            Set(ByVal value As String)
                pvRegionCode = value
                Me.NotifyPropertyChanged("RegionCode")
            End Set
        End Property

        ''' <summary>
        ''' Stored independently of Currency; nothing here ties a price to a currency code or
        ''' rejects a negative amount.
        ''' </summary>
        Private pvSalesPrice As Decimal
        Public Property SalesPrice() As Decimal
            Get
                Return pvSalesPrice
            End Get
            Set(ByVal value As Decimal)
                pvSalesPrice = value
                Me.NotifyPropertyChanged("SalesPrice")
            End Set
        End Property

        ''' <summary>
        ''' Every property raises one change notification.
        ''' </summary>
        Public Overrides Sub Clear()
            ' Assigning through the properties rather than the backing fields is what makes the
            ' change notifications fire. After Clear the strings hold String.Empty rather than
            ' Nothing, so a cleared instance and a newly constructed one differ: ArticleName is ""
            ' on the first and Nothing on the second.
            Me.ArticleName = String.Empty
            Me.Brand = String.Empty
            Me.BrandShortCode = String.Empty
            ' The literal 0 is a constant within Int16 range, so it converts implicitly to the
            ' property type.
            Me.CheckBoxStatus = 0
            Me.Currency = String.Empty
            Me.Message = String.Empty
            ' The D suffix makes the literal a Decimal, matching the property type.
            Me.OrderQuantity = 0D
            Me.PartNumber = String.Empty
            Me.RegionCode = String.Empty
            Me.SalesPrice = 0D
        End Sub

    End Class
End Namespace
