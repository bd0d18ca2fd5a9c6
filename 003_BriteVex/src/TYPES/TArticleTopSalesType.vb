Imports WellaVan

Namespace TYPES
''' <summary>
''' Bindable row of top-sales figures for one article. Each setter raises PropertyChanged with the
''' property name as a literal, so renaming a property means changing that string too.
''' </summary>
Public Class TArticleTopSalesType
    Inherits GLBTypeBase
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until the setter or Clear assigns it.
    ''' </summary>
    Private pvflxArticleName As String
    ''' <summary>
    ''' The setter stores the field before it raises the event, so a handler that reads the property
    ''' back sees the new value. No equality check is made, so assigning the same value again still
    ''' raises a notification.
    ''' </summary>
    Property flxArticleName() As String
        Get
            Return pvflxArticleName
        End Get
        Set(ByVal value As String)
            pvflxArticleName = value
            NotifyPropertyChanged("flxArticleName")
        End Set
    End Property
    Private pvflxLTOrderCount As Integer
    ''' <summary>
    ''' Integer counts default to 0 before any assignment. The setter takes any value, including
    ''' negative ones, without checking it.
    ''' </summary>
    Property flxLTOrderCount() As Integer
        Get
            Return pvflxLTOrderCount
        End Get
        Set(ByVal value As Integer)
            pvflxLTOrderCount = value
            NotifyPropertyChanged("flxLTOrderCount")
        End Set
    End Property
    Private pvflxLTRelationCount As Integer
    Property flxLTRelationCount() As Integer
        Get
            Return pvflxLTRelationCount
        End Get
        Set(ByVal value As Integer)
            pvflxLTRelationCount = value
            NotifyPropertyChanged("flxLTRelationCount")
        End Set
    End Property
    Private pvflxLTTotalQuantityOrdered As Decimal
    ''' <summary>
    ''' Quantity, rotation, sales and price figures use Decimal, so sums of entered amounts keep
    ''' exact decimal digits with no binary rounding.
    ''' </summary>
    Property flxLTTotalQuantityOrdered() As Decimal
        Get
            Return pvflxLTTotalQuantityOrdered
        End Get
        Set(ByVal value As Decimal)
            pvflxLTTotalQuantityOrdered = value
            NotifyPropertyChanged("flxLTTotalQuantityOrdered")
        End Set
    End Property
    Private pvflxLTRotation As Decimal
    Property flxLTRotation() As Decimal
        Get
            Return pvflxLTRotation
        End Get
        Set(ByVal value As Decimal)
            pvflxLTRotation = value
            NotifyPropertyChanged("flxLTRotation")
        End Set
    End Property

    Private pvflxSTPresent As Boolean
    ''' <summary>
    ''' Defaults to False, which is also the value Clear restores.
    ''' </summary>
    Property flxSTPresent() As Boolean
        Get
            Return pvflxSTPresent
        End Get
        Set(ByVal value As Boolean)
            pvflxSTPresent = value
            NotifyPropertyChanged("flxSTPresent")
        End Set
    End Property

    Private pvflxOrderCountCurrentMonth As Integer
    Property flxOrderCountCurrentMonth() As Integer
        Get
            Return pvflxOrderCountCurrentMonth
        End Get
        Set(ByVal value As Integer)
            pvflxOrderCountCurrentMonth = value
            NotifyPropertyChanged("flxOrderCountCurrentMonth")
        End Set
    End Property

    Private pvflxCalculatedSaleCurrentMonth As Decimal
    Property flxCalculatedSaleCurrentMonth() As Decimal
        Get
            Return pvflxCalculatedSaleCurrentMonth
        End Get
        Set(ByVal value As Decimal)
            pvflxCalculatedSaleCurrentMonth = value
            NotifyPropertyChanged("flxCalculatedSaleCurrentMonth")
        End Set
    End Property


    ''' <summary>
    ''' Only replacing the whole dictionary raises PropertyChanged. Adding or changing entries
    ''' inside it is not reported to bindings.
    ''' </summary>
    Private pvflxVirtualZoneQuantityDict As Dictionary(Of String, Decimal)
    ''' <summary>
    ''' The getter returns the stored instance itself, so code that edits the returned dictionary
    ''' changes this row directly. Until the setter or Clear runs, the backing field is Nothing, so
    ''' readers must check for that before indexing.
    ''' </summary>
    Property flxVirtualZoneQuantityDict() As Dictionary(Of String, Decimal)
        Get
            Return pvflxVirtualZoneQuantityDict
        End Get
        Set(ByVal value As Dictionary(Of String, Decimal))
            pvflxVirtualZoneQuantityDict = value
            NotifyPropertyChanged("flxVirtualZoneQuantityDict")
        End Set
    End Property
    Private pvflxAverageNetPrice As Decimal
    Property flxAverageNetPrice() As Decimal
        Get
            Return pvflxAverageNetPrice
        End Get
        Set(ByVal value As Decimal)
            pvflxAverageNetPrice = value
            NotifyPropertyChanged("flxAverageNetPrice")
        End Set
    End Property


    ''' <summary>
    ''' Resets every field to zero, False or empty. The zone dictionary gets a new instance instead
    ''' of being emptied, so a reference held elsewhere keeps its entries.
    ''' </summary>
    Public Overrides Sub Clear()
        ' Each line here goes through its property setter, so Clear raises ten separate
        ' PropertyChanged events, one per property. Between those events a listener can see the
        ' row partly reset. The name becomes String.Empty rather than Nothing, so a binding shows
        ' empty text after Clear.
        flxArticleName = String.Empty
        flxLTOrderCount = 0
        flxLTRelationCount = 0
        flxLTTotalQuantityOrdered = 0
        flxLTRotation = 0
        flxSTPresent = False
        flxOrderCountCurrentMonth = 0
        flxCalculatedSaleCurrentMonth = 0
        ' Because this assignment also goes through the setter, bound views are notified and
        ' switch to the new empty instance.
        flxVirtualZoneQuantityDict = New Dictionary(Of String, Decimal)
        flxAverageNetPrice = 0
    End Sub
End Class
End Namespace
