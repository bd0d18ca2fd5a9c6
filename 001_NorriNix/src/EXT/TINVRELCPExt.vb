Imports System.ComponentModel
Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVRELCPExt
''' <para>Table: Relation CatalogId price . 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVRELCPExt
    Inherits TINVRELCPBase


    Private pvCategoryDescription As String
    ''' <summary>Category description
    ''' </summary>
    Public Property CategoryDescription As String
        Get
            Return pvCategoryDescription
        End Get
        Set(ByVal value As String)
            pvCategoryDescription = value
            ' The setter raises a change notice so bound screens show the new description.
            NotifyPropertyChanged("CategoryDescription")
        End Set
    End Property

    Private pvHasCategoryAndPriceGroup As Boolean
    ''' <summary>Flag that indicate if Category Or PriceGroup exists
    ''' </summary>
    Public Property HasCategoryAndPriceGroup As Boolean
        Get
            Return pvHasCategoryAndPriceGroup
        End Get
        Set(ByVal value As Boolean)
            pvHasCategoryAndPriceGroup = value
            ' This value is only stored here. Nothing in this class works it out.
            NotifyPropertyChanged("HasCategoryAndPriceGroup")
        End Set
    End Property


    Private pvIsNewItem As Boolean
    ''' <summary>Flag that indicate if it's a new Pricelist
    ''' </summary>
    Public Property IsNewItem As Boolean
        Get
            Return pvIsNewItem
        End Get
        Set(ByVal value As Boolean)
            ' NotIsNewItem has no setter, so it is notified here together with IsNewItem.
            pvIsNewItem = value
            ' Bindings to NotIsNewItem refresh only through the notice on the next line.
            NotifyPropertyChanged("IsNewItem")
            NotifyPropertyChanged("NotIsNewItem")
        End Set
    End Property

    Private pvPriceGroupDescription As String
    ''' <summary>Pricegroup description
    ''' </summary>
    Public Property PriceGroupDescription As String
        Get
            Return pvPriceGroupDescription
        End Get
        Set(ByVal value As String)
            pvPriceGroupDescription = value
            NotifyPropertyChanged("PriceGroupDescription")
        End Set
    End Property

    ''' <summary>Flag that indicate that it's not a new Pricelist
    ''' </summary>
    Public ReadOnly Property NotIsNewItem As Boolean
        Get
            ' This is always the inverse of IsNewItem and is worked out on every read, so it has
            ' no backing field.
            Return Not IsNewItem
        End Get

    End Property

    Private pvRelationName As String
    ''' <summary>Name
    ''' </summary>
    Public Property RelationName As String
        Get
            Return pvRelationName
        End Get
        Set(ByVal value As String)
            pvRelationName = value
            NotifyPropertyChanged("RelationName")
        End Set
    End Property

    Private pvRelationAddress As String
    ''' <summary>Relation address
    ''' </summary>
    Public Property RelationAddress As String
        Get
            Return pvRelationAddress
        End Get
        Set(ByVal value As String)
            pvRelationAddress = value
            NotifyPropertyChanged("RelationAddress")
        End Set
    End Property

End Class
End Namespace
