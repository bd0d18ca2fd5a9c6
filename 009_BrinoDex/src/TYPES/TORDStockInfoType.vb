' Holds the stock position and prices of one article at one location as a bindable object, plus
' plain and observable collection classes typed to it. Each setter stores the value in its backing
' field and then raises a change notification with the property name as a literal string, so
' renaming a property requires changing that literal too. Clear resets the two strings to
' String.Empty and the six Decimals to 0 through the setters, raising eight notifications.
Imports System.Collections.ObjectModel

Namespace TYPES
    Public Class TORDStockInfoCollType
        Inherits Collection(Of TORDStockInfoType)
    End Class
    ''' <summary>
    ''' Use this collection when a bound list must follow adds and removes. TORDStockInfoCollType
    ''' above raises no collection events.
    ''' </summary>
    Public Class TORDStockInfoCollObsType
        Inherits ObservableCollection(Of TORDStockInfoType)
    End Class
    Public Class TORDStockInfoType
        Inherits WellaVan.GLBTypeBase

        Public Property ArticleName As String
            Get
                Return pvArticleName
            End Get
            Set(value As String)
                pvArticleName = value
                NotifyPropertyChanged("ArticleName")
            End Set
        End Property
        Public Property Location As String
            Get
                Return pvLocation
            End Get
            Set(value As String)
                pvLocation = value
                NotifyPropertyChanged("Location")
            End Set
        End Property
        Public Property QuantityInStock As Decimal
            Get
                Return pvQuantityInStock
            End Get
            Set(value As Decimal)
                pvQuantityInStock = value
                NotifyPropertyChanged("QuantityInStock")
            End Set
        End Property
        ''' <summary>
        ''' QuantityFreeStock is stored as given, not derived. QuantityInStock 10 and
        ''' QuantityReserved 4 do not make it 6 here, so whoever fills the object must set all three
        ''' consistently.
        ''' </summary>
        Public Property QuantityFreeStock As Decimal
            Get
                Return pvQuantityFreeStock
            End Get
            Set(value As Decimal)
                pvQuantityFreeStock = value
                NotifyPropertyChanged("QuantityFreeStock")
            End Set
        End Property
        Public Property QuantityReserved As Decimal
            Get
                Return pvQuantityReserved
            End Get
            Set(value As Decimal)
                pvQuantityReserved = value
                NotifyPropertyChanged("QuantityReserved")
            End Set
        End Property
        ''' <summary>
        ''' PurchasePrice, CalcPurchasePrice and CalcSalesPrice are independent values, and none is
        ''' computed from another inside this class.
        ''' </summary>
        Public Property PurchasePrice As Decimal
            Get
                Return pvPurchasePrice
            End Get
            Set(value As Decimal)
                pvPurchasePrice = value
                NotifyPropertyChanged("PurchasePrice")
            End Set
        End Property
        Public Property CalcPurchasePrice As Decimal
            Get
                Return pvCalcPurchasePrice
            End Get
            Set(value As Decimal)
                pvCalcPurchasePrice = value
                NotifyPropertyChanged("CalcPurchasePrice")
            End Set
        End Property
        Public Property CalcSalesPrice As Decimal
            Get
                Return pvCalcSalesPrice
            End Get
            Set(value As Decimal)
                pvCalcSalesPrice = value
                NotifyPropertyChanged("CalcSalesPrice")
            End Set
        End Property


        Private pvArticleName As String
        Private pvLocation As String
        ''' <summary>
        ''' Quantities and prices are Decimal rather than Double, so sums such as 0.1 + 0.2 come out
        ''' exactly as 0.3 without binary rounding.
        ''' </summary>
        Private pvQuantityInStock As Decimal
        Private pvQuantityFreeStock As Decimal
        Private pvQuantityReserved As Decimal
        Private pvPurchasePrice As Decimal
        Private pvCalcPurchasePrice As Decimal
        Private pvCalcSalesPrice As Decimal

        Public Overrides Sub Clear()
            ArticleName = String.Empty
            Location = String.Empty
            QuantityInStock = 0
            QuantityFreeStock = 0
            QuantityReserved = 0
            PurchasePrice = 0
            CalcPurchasePrice = 0
            CalcSalesPrice = 0
        End Sub
    End Class
End Namespace
