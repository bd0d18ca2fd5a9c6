' Keeps shopping carts and cart items in collections; each item computes its sales and purchase
' totals from its quantity and its article's prices on every read. The observable item collection
' handles its own CollectionChanged event to count items whose total purchase or total sales price
' is zero. Each count drives a Contains flag and its inverse for XAML triggers. While
' SupressNotification is True, OnCollectionChanged swallows events, so neither listeners nor the
' counting handler run. Switching suppression back to False raises one Reset, and the handler then
' recounts the whole collection. Cloning copies each item through the item's own DeepClone.
Imports NorriNix.BASE
Imports NorriNix.EXT
Imports NorriNix.TYPES

Imports System.Xml.Serialization

Public Class TShoppingCartCollType
    Inherits ObjectModel.Collection(Of TShoppingCartType)
End Class

''' <summary>
''' Serialized to XML under the element name ShoppingCarts; the list constructor copies the given
''' carts into the new collection.
''' </summary>
<Serializable, System.Xml.Serialization.XmlRoot(ElementName:="ShoppingCarts")>
Public Class TShoppingCartCollObsType
    Inherits ObjectModel.ObservableCollection(Of TShoppingCartType)

#Region "constructors"
    Public Sub New()
    End Sub

    Public Sub New(pTShoppingCartList As List(Of TShoppingCartType))
        MyBase.New(pTShoppingCartList)
    End Sub
#End Region

End Class

Public Class TShoppingCartItemCollType
    Inherits ObjectModel.Collection(Of TShoppingCartItemType)

End Class

''' <summary>
''' specialized collection type, during Adding/Removal of items, flags are set so
''' we can act on collection from outside perspective, for instance for shoppingcartview totalprice and number of items 
'''  pvContainsSalesOnDemand and pvContainsPurchaseOnDemand are to work with  dataectrigger from xaml file
''' </summary>
<Serializable()>
Public Class TShoppingCartItemCollObsType
    Inherits ObjectModel.ObservableCollection(Of TShoppingCartItemType)

#Region "fields"

    ''' <summary>
    ''' Number of items whose TotalSalesPrice or TotalPurchasePrice is zero when they are counted;
    ''' an item with both totals zero counts in both.
    ''' </summary>
    Private pvSalesOnDemandCount As Int32
    Private pvPurchaseOnDemandCount As Int32

    Private pvContainsSalesOnDemand As Boolean
    Private pvNotContainsSalesOnDemand As Boolean

    Private pvContainsPurchaseOnDemand As Boolean
    Private pvNotContainsPurchaseOnDemand As Boolean

    ''' <summary>
    ''' Set when an event was swallowed during suppression, so that turning suppression off knows a
    ''' Reset is owed.
    ''' </summary>
    Private pvNotificationSupressed As Boolean = False
    Private pvSupressNotification As Boolean = False

#End Region

#Region "properties"

    ''' <summary>
    '''  counts the number of prices with value zero
    '''  </summary>
    ''' <returns>Integer</returns>
    ''' 
    <System.Xml.Serialization.XmlIgnore>
    Public Property SalesOnDemandCount As Int32
        Get
            Return pvSalesOnDemandCount
        End Get
        Set(value As Int32)
            pvSalesOnDemandCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SalesOnDemandCount"))
            ' Every assignment re-derives the flag, which in turn sets its inverse, so each count
            ' assignment raises three property notifications in all.
            If SalesOnDemandCount > 0 Then
                ContainsSalesOnDemand = True
            Else
                ContainsSalesOnDemand = False
            End If
        End Set
    End Property

    ''' <summary>
    '''  counts the number of prices with value zero
    '''  </summary>
    ''' <returns>Integer</returns>
    '''
    <System.Xml.Serialization.XmlIgnore>
    Public Property PurchaseOnDemandCount As Int32
        Get
            Return pvPurchaseOnDemandCount
        End Get
        Set(value As Int32)
            pvPurchaseOnDemandCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PurchaseOnDemandCount"))
            If PurchaseOnDemandCount > 0 Then
                ContainsPurchaseOnDemand = True
            Else
                ContainsPurchaseOnDemand = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' returns True when at least one item is of type SalesOnDemand
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' 
    <System.Xml.Serialization.XmlIgnore>
    Public Property ContainsSalesOnDemand As Boolean
        Get
            Return pvContainsSalesOnDemand
        End Get
        Set(value As Boolean)
            pvContainsSalesOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContainsSalesOnDemand"))
            ' Keeps the inverse flag in step with this one.
            NotContainsSalesOnDemand = Not ContainsSalesOnDemand
        End Set
    End Property

    ''' <summary>
    ''' returns not True when at least one item is of type SalesOnDemand
    ''' </summary>
    ''' <returns>Boolean</returns>
    <System.Xml.Serialization.XmlIgnore>
    Public Property NotContainsSalesOnDemand As Boolean
        Get
            Return pvNotContainsSalesOnDemand
        End Get
        Set(value As Boolean)
            pvNotContainsSalesOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NotContainsSalesOnDemand"))
        End Set
    End Property


    ''' <summary>
    ''' returns True when at least one item is of type PurchaseOnDemand
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' 
    <System.Xml.Serialization.XmlIgnore>
    Public Property ContainsPurchaseOnDemand As Boolean
        Get
            Return pvContainsPurchaseOnDemand
        End Get
        Set(value As Boolean)
            pvContainsPurchaseOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ContainsPurchaseOnDemand"))
            NotContainsPurchaseOnDemand = Not ContainsPurchaseOnDemand
        End Set
    End Property

    ''' <summary>
    ''' returns not True when at least one item is of type PurchaseOnDemand
    ''' </summary>
    ''' <returns>Boolean</returns>
    <System.Xml.Serialization.XmlIgnore>
    Public Property NotContainsPurchaseOnDemand As Boolean
        Get
            Return pvNotContainsPurchaseOnDemand
        End Get
        Set(value As Boolean)
            pvNotContainsPurchaseOnDemand = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NotContainsPurchaseOnDemand"))
        End Set
    End Property

    ''' <summary>
    ''' useful when editing the collection, remove and add are supressed temporarely, when setting to True again all events are fired once
    ''' </summary>
    ''' <returns>Boolean</returns>
    Public Property SupressNotification As Boolean
        Get
            Return pvSupressNotification
        End Get
        Set(value As Boolean)
            pvSupressNotification = value
            ' Only a switch to False after at least one swallowed event raises the Reset; turning
            ' suppression off with nothing pending raises nothing.
            If Not pvSupressNotification AndAlso pvNotificationSupressed Then
                ' The Reset goes through OnCollectionChanged with suppression now off, so
                ' listeners refresh once and the handler recounts both totals from scratch.
                Me.OnCollectionChanged(New System.Collections.Specialized.NotifyCollectionChangedEventArgs(Collections.Specialized.NotifyCollectionChangedAction.Reset))
                pvNotificationSupressed = False
            End If
        End Set
    End Property

#End Region


#Region "constructors"

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(lList As List(Of TShoppingCartItemType))
        MyBase.New(lList)
    End Sub

    Public Sub New(lCollection As IEnumerable(Of TShoppingCartItemType))
        MyBase.New(lCollection)
    End Sub

#End Region

#Region "methods"
    ''' <summary>
    ''' Builds a new collection and adds a clone of each item. Each Add raises the clone's own
    ''' handler, so its counts and flags are built up as items arrive. The declared return type is
    ''' the base ObservableCollection, so callers must cast to reach the counts.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of TShoppingCartItemType)
        Dim lvNewShoppingCartItemCollObs As New TShoppingCartItemCollObsType
        Dim lvNewShoppingCartItem As TShoppingCartItemType

        For Each lvShoppingCartItem As TShoppingCartItemType In Me
            lvNewShoppingCartItem = New TShoppingCartItemType
            lvNewShoppingCartItem = lvShoppingCartItem.DeepClone
            lvNewShoppingCartItemCollObs.Add(lvNewShoppingCartItem)
        Next

        Return lvNewShoppingCartItemCollObs
    End Function

    ''' <summary>
    ''' Runs only when the base event is raised, which OnCollectionChanged skips during suppression,
    ''' so counts lag until the Reset that ends it. Each test uses the item's totals at that moment.
    ''' Changing an item's quantity or prices while it sits in the collection is not recounted until
    ''' the next Reset.
    ''' </summary>
    Private Sub TShoppingCartItemCollObsType_CollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs) Handles MyBase.CollectionChanged
        Select Case e.Action
            Case Collections.Specialized.NotifyCollectionChangedAction.Add
                For Each lvShoppingCartItem As TShoppingCartItemType In e.NewItems
                    ' A zero total counts as on demand, e.g. an article with purchase price 0, or
                    ' quantity 0, which makes both totals 0 and counts the item in both.
                    If lvShoppingCartItem.TotalPurchasePrice = 0 Then
                        Me.PurchaseOnDemandCount += 1
                    End If

                    If lvShoppingCartItem.TotalSalesPrice = 0 Then
                        Me.SalesOnDemandCount += 1
                    End If
                Next
            ' Removal undoes the Add logic, testing the removed item's totals as they are now.
            Case Collections.Specialized.NotifyCollectionChangedAction.Remove
                For Each lvShoppingCartItem As TShoppingCartItemType In e.OldItems
                    If lvShoppingCartItem.TotalPurchasePrice = 0 Then
                        Me.PurchaseOnDemandCount -= 1
                    End If

                    If lvShoppingCartItem.TotalSalesPrice = 0 Then
                        Me.SalesOnDemandCount -= 1
                    End If
                Next
            ' Replacement is handled as a removal of the old items followed by an addition of the
            ' new ones.
            Case Collections.Specialized.NotifyCollectionChangedAction.Replace
                For Each lvShoppingCartItem As TShoppingCartItemType In e.OldItems
                    If lvShoppingCartItem.TotalPurchasePrice = 0 Then
                        Me.PurchaseOnDemandCount -= 1
                    End If

                    If lvShoppingCartItem.TotalSalesPrice = 0 Then
                        Me.SalesOnDemandCount -= 1
                    End If
                Next
                For Each lvShoppingCartItem As TShoppingCartItemType In e.NewItems
                    If lvShoppingCartItem.TotalPurchasePrice = 0 Then
                        Me.PurchaseOnDemandCount += 1
                    End If

                    If lvShoppingCartItem.TotalSalesPrice = 0 Then
                        Me.SalesOnDemandCount += 1
                    End If
                Next
            ' Reset, raised for instance by Clear or by the end of suppression, zeroes both counts
            ' and then recounts every item still present.
            Case Collections.Specialized.NotifyCollectionChangedAction.Reset
                Me.SalesOnDemandCount = 0
                Me.PurchaseOnDemandCount = 0
                For Each lvShoppingCartItem As TShoppingCartItemType In Me
                    If lvShoppingCartItem.TotalPurchasePrice = 0 Then
                        Me.PurchaseOnDemandCount += 1
                    End If

                    If lvShoppingCartItem.TotalSalesPrice = 0 Then
                        Me.SalesOnDemandCount += 1
                    End If
                Next
            ' Moving items changes no membership, so the counts stay as they are.
            Case Collections.Specialized.NotifyCollectionChangedAction.Move
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Swallowing here blocks both outside listeners and this class's own counting handler.
    ''' </summary>
    Protected Overrides Sub OnCollectionChanged(e As Collections.Specialized.NotifyCollectionChangedEventArgs)
        If Me.SupressNotification Then
            pvNotificationSupressed = True
        Else
            MyBase.OnCollectionChanged(e)
        End If
    End Sub

#End Region


End Class

<Serializable()>
Public Class TShoppingCartItemType
    Inherits TBaseType

#Region "fields"
    Private pvId As Int64
    Private pvTArticle As TArticleType
    Private pvQuantity As Int16
    Private pvTotalSalesPrice As Decimal
    Private pvTotalPurchasePrice As Decimal
#End Region

#Region "properties"
    ''' <summary>
    ''' Id and the two totals are excluded from XML serialization.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore>
    Public Property Id As Int64
        Get
            Return Me.pvId
        End Get
        Set(value As Int64)
            Me.pvId = value
            NotifyPropertyChanged("Id")
        End Set
    End Property

    Public Property TArticle As TArticleType
        Get
            Return Me.pvTArticle
        End Get
        Set(value As TArticleType)
            Me.pvTArticle = value
            ' Both totals depend on the article, so they are announced with it.
            NotifyPropertyChanged("TArticle")
            NotifyPropertyChanged("TotalSalesPrice")
            NotifyPropertyChanged("TotalPurchasePrice")
        End Set
    End Property

    Public Property Quantity As Int16
        Get
            Return Me.pvQuantity
        End Get
        Set(value As Int16)
            Me.pvQuantity = value
            NotifyPropertyChanged("Quantity")
            NotifyPropertyChanged("TotalSalesPrice")
            NotifyPropertyChanged("TotalPurchasePrice")
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public ReadOnly Property TotalSalesPrice As Decimal
        Get
            ' Computed on each read, e.g. quantity 3 at sales price 4.50 gives 13.50; it throws if
            ' TArticle has been set to Nothing.
            Return Me.Quantity * Me.TArticle.SalesPrice
        End Get
    End Property

    <System.Xml.Serialization.XmlIgnore>
    Public ReadOnly Property TotalPurchasePrice As Decimal
        Get
            Return Me.Quantity * Me.TArticle.PurchasePrice
        End Get
    End Property
#End Region

#Region "constructors"
    Public Sub New()
        ' Clear gives a fresh article and quantity 1, so the totals can be read right after
        ' construction.
        Me.Clear()
    End Sub
#End Region

#Region "methods"
    Public Overrides Sub Clear()
        Me.TArticle = New TArticleType
        Me.Quantity = 1
    End Sub

    ''' <summary>
    ''' Only announces both totals; the values themselves are always computed on read.
    ''' </summary>
    Private Sub CalculateTotalPrices()
        NotifyPropertyChanged("TotalSalesPrice")
        NotifyPropertyChanged("TotalPurchasePrice")
    End Sub

    Public Overridable Function DeepClone() As TShoppingCartItemType
        ' Copies Id and Quantity and takes a clone of the article from TArticleType.DeepClone; the
        ' article created by this new item's constructor is replaced.
        Dim lvNewShoppingCartItem As New TShoppingCartItemType

        lvNewShoppingCartItem.Id = Me.Id
        lvNewShoppingCartItem.TArticle = Me.TArticle.DeepClone
        lvNewShoppingCartItem.Quantity = Me.Quantity

        Return lvNewShoppingCartItem
    End Function
#End Region

End Class
