' Holds one alternative article with its name and four decimal amounts for binding; each setter
' stores the value and then reports the change by property name, and Clear resets all five values
' through those same setters.
Imports WellaVan

Namespace TYPES

    Public Class TORDAlternativeType
        Inherits GLBTypeBase


#Region "constructur(s)"

        Public Sub New()

        End Sub

#End Region

#Region "members"


#End Region

#Region "properties"

        Private pvArticleName As String
        ''' <summary>
        ''' The string passed to NotifyPropertyChanged must match the property name exactly, so
        ''' renaming a property means updating that literal too.
        ''' </summary>
        Public Property ArticleName() As String
            Get
                Return pvArticleName
            End Get
            Set(value As String)
                pvArticleName = value
                ' Raised on every assignment, even when the new value equals the old one.
                NotifyPropertyChanged("ArticleName")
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

        Private pvProfit As Decimal
        Public Property Profit() As Decimal
            Get
                Return pvProfit
            End Get
            Set(value As Decimal)
                pvProfit = value
                NotifyPropertyChanged("Profit")
            End Set
        End Property

#End Region

#Region "methods"

        ''' <summary>
        ''' Going through the properties instead of the fields makes each reset raise its own
        ''' notification, so five notifications fire per call.
        ''' </summary>
        Public Overrides Sub Clear()
            ' The name becomes an empty string, not Nothing, after Clear.
            ArticleName = String.Empty
            NetPrice = Decimal.Zero
            GrossPrice = Decimal.Zero
            CalculatedPrice = Decimal.Zero
            Profit = Decimal.Zero
        End Sub

#End Region

    End Class

End Namespace
