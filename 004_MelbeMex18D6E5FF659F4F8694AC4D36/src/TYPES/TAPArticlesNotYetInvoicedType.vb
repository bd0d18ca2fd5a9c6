' Holds one line of the report on articles not yet invoiced: article, customer, brand, account,
' totals and quantity. GLBTypeBase supplies NotifyPropertyChanged and the overridable Clear. Five
' setters raise a change notification under the public property name, and the other three only
' store the value. Two collection classes carry lists of these rows: one for plain use and one
' observable one for data binding.
Imports System.Collections.ObjectModel

Namespace TYPES
    Public Class TAPArticlesNotYetInvoicedType
        Inherits WellaVan.GLBTypeBase

#Region "Private properties"
        ''' <summary>
        ''' The private backing properties hold the values. Only the public properties below raise
        ''' change notifications, so code that writes these directly notifies nobody.
        ''' </summary>
        Private Property pvArticleName As String
        Private Property pvCustomerName As String
        Private Property pvPurchasePrice As Decimal
        Private Property pvCalcPrice As Decimal
        Private Property pvQuantity As Int16
        Private Property pvBrand As String
        Private Property pvInvoicePriceGroup As String
        Private Property pvAccountNr As String
#End Region

#Region "Public properties"

        Public Property ArticleName As String
            Get
                Return pvArticleName
            End Get

            Set(value As String)
                pvArticleName = value
                NotifyPropertyChanged("ArticleName")
            End Set
        End Property

        Public Property CustomerName As String
            Get
                Return pvCustomerName
            End Get

            Set(value As String)
                pvCustomerName = value
                NotifyPropertyChanged("CustomerName")
            End Set
        End Property

        ''' <summary>
        ''' Stored in pvPurchasePrice, but the notification uses the public name
        ''' "TotalPurchasePrice". The name must match the property exactly, or bound listeners
        ''' ignore the event.
        ''' </summary>
        Public Property TotalPurchasePrice As Decimal
            Get
                Return pvPurchasePrice
            End Get

            Set(value As Decimal)
                pvPurchasePrice = value
                NotifyPropertyChanged("TotalPurchasePrice")
            End Set
        End Property


        Public Property TotalCalcPrice As Decimal
            Get
                Return pvCalcPrice
            End Get

            Set(value As Decimal)
                pvCalcPrice = value
                NotifyPropertyChanged("TotalCalcPrice")
            End Set
        End Property

        ''' <summary>
        ''' Int16 limits the quantity to -32768..32767. A larger value fails at assignment; it is
        ''' not truncated.
        ''' </summary>
        Public Property Quantity As Int16
            Get
                Return pvQuantity
            End Get

            Set(value As Int16)
                pvQuantity = value
                NotifyPropertyChanged("Quantity")
            End Set
        End Property

        ''' <summary>
        ''' Unlike the properties above, this setter and the two after it raise no
        ''' NotifyPropertyChanged, so a binding sees a new value only when it reads the property
        ''' again.
        ''' </summary>
        Public Property Brand As String
            Get
                Return pvBrand
            End Get

            Set(value As String)
                pvBrand = value
            End Set
        End Property

        Public Property InvoicePriceGroup As String
            Get
                Return pvInvoicePriceGroup
            End Get

            Set(value As String)
                pvInvoicePriceGroup = value
            End Set
        End Property

        Public Property AccountNr As String
            Get
                Return pvAccountNr
            End Get

            Set(value As String)
                pvAccountNr = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Resets through the public setters, so ArticleName, CustomerName, both totals and
        ''' Quantity each raise a notification. Strings become String.Empty, not Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            ArticleName = String.Empty
            CustomerName = String.Empty
            TotalPurchasePrice = 0
            TotalCalcPrice = 0
            Quantity = 0
            Brand = String.Empty
            InvoicePriceGroup = String.Empty
            AccountNr = String.Empty
        End Sub
    End Class

    ''' <summary>
    ''' Plain Collection(Of T) with no change events, for moving rows between layers.
    ''' </summary>
    <Serializable>
    Public Class TAPArticlesNotYetInvoicedColl
        Inherits Collection(Of TAPArticlesNotYetInvoicedType)
    End Class

    ''' <summary>
    ''' ObservableCollection raises events when rows are added, removed or moved. An edit inside a
    ''' row is reported only by that row's own property notifications.
    ''' </summary>
    <Serializable>
    Public Class TAPArticlesNotYetInvoicedCollObs
        Inherits ObservableCollection(Of TAPArticlesNotYetInvoicedType)
    End Class
End Namespace
