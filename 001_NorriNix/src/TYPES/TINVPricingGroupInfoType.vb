' Pairs an article, as a TARTArticExt, with four price values: calculated, discount, gross and
' net. Each setter stores its value and raises NotifyPropertyChanged with the property name.
' Nothing here derives one price from another, so callers must keep the four consistent
' themselves.
Imports BriteVex.EXT

Namespace TYPES
    Public Class TINVPricingGroupInfoType
        Inherits WellaVan.GLBTypeBase

        Private pvTARTArtic As TARTArticExt
        Public Property TARTArtic() As TARTArticExt
            Get
                Return pvTARTArtic
            End Get
            Set(value As TARTArticExt)
                pvTARTArtic = value
                NotifyPropertyChanged("TARTArtic")
            End Set
        End Property

        ''' <summary>
        ''' Prices are only stored, never computed here. For example, setting GrossPrice leaves
        ''' NetPrice unchanged.
        ''' </summary>
        Private pvCalculatedPrice As Decimal
        Public Property CalculatedPrice() As Decimal
            Get
                Return pvCalculatedPrice
            End Get
            Set(value As Decimal)
                pvCalculatedPrice = value
                NotifyPropertyChanged("CalculatedPrice")
            End Set
        End Property

        Private pvDiscount As Decimal
        Public Property Discount() As Decimal
            Get
                Return pvDiscount
            End Get
            Set(value As Decimal)
                pvDiscount = value
                NotifyPropertyChanged("Discount")
            End Set
        End Property

        Private pvGrossPrice As Decimal
        Public Property GrossPrice() As Decimal
            Get
                Return pvGrossPrice
            End Get
            Set(value As Decimal)
                pvGrossPrice = value
                NotifyPropertyChanged("GrossPrice")
            End Set
        End Property

        Private pvNetPrice As Decimal
        Public Property NetPrice() As Decimal
            Get
                Return pvNetPrice
            End Get
            Set(value As Decimal)
                pvNetPrice = value
                NotifyPropertyChanged("NetPrice")
            End Set
        End Property

        Public Overrides Sub Clear()

            ' A new TARTArticExt is assigned rather than Nothing, so code reading TARTArtic after
            ' Clear finds an object. The four prices go to 0 through their setters.
            TARTArtic = New TARTArticExt
            CalculatedPrice = 0
            Discount = 0
            GrossPrice = 0
            NetPrice = 0

        End Sub

    End Class
End Namespace
