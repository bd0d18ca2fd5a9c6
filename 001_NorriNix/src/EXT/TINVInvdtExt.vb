' Adds an article object and four calculated amounts to the generated invoice detail line. The
' calculated amounts are plain stored values that code outside this class sets; this class does
' not compute them. When quantity, discount percentage or discount amount change on the base
' record, the overrides announce three of the calculated properties, so listeners can read them
' again after the caller has updated them.
Imports BriteVex.EXT
Imports LyCAT_TYPES.EXT
Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVInvdtExt
''' <para>Table: Invoice detail 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVInvdtExt
    Inherits TINVINVDTBase


    Private pvArticleObject As Object
    ''' <summary>Article object
    ''' </summary>
    Public Property ArticleObject As Object
        Get
            Return pvArticleObject
        End Get
        Set(ByVal value As Object)
            pvArticleObject = value
            NotifyPropertyChanged("ArticleObject")
        End Set
    End Property

    ''' <summary>
    ''' Holds whatever value was last assigned. Changing fldQuant, fldDiscountPerc or fldDiscount
    ''' raises a notification for this property but leaves the stored value as it is.
    ''' </summary>
    Private pvCalculatedTotalPriceExclVAT As Decimal
    ''' <summary>Total price excluding VAT , based on the Quantity
    ''' </summary>
    Public Property CalculatedTotalPriceExclVAT As Decimal
        Get
            Return pvCalculatedTotalPriceExclVAT
        End Get
        Set(ByVal value As Decimal)
            pvCalculatedTotalPriceExclVAT = value
            NotifyPropertyChanged("CalculatedTotalPriceExclVAT")
        End Set
    End Property

    Private pvCalculatedUnitPriceInclDiscount As Decimal
    ''' <summary>Price of the article ,based on the Unit Price minus the Discount
    ''' </summary>
    Public Property CalculatedUnitPriceInclDiscount As Decimal
        Get
            Return pvCalculatedUnitPriceInclDiscount
        End Get
        Set(value As Decimal)
            pvCalculatedUnitPriceInclDiscount = value
            NotifyPropertyChanged("CalculatedUnitPriceInclDiscount")
        End Set
    End Property

    Private pvCalculatedTotalVAT As Decimal
    ''' <summary>Total VAT
    ''' </summary>
    Public Property CalculatedTotalVAT As Decimal
        Get
            Return pvCalculatedTotalVAT
        End Get
        Set(value As Decimal)
            pvCalculatedTotalVAT = value
            NotifyPropertyChanged("CalculatedTotalVAT")
        End Set
    End Property

    ''' <summary>
    ''' Is not among the names announced by the fldQuant, fldDiscountPerc and fldDiscount setters.
    ''' Only its own setter raises its notification.
    ''' </summary>
    Private pvCalculatedTotalDiscount As Decimal
    Public Property CalculatedTotalDiscount As Decimal
        Get
            Return pvCalculatedTotalDiscount
        End Get
        Set(value As Decimal)
            pvCalculatedTotalDiscount = value
            NotifyPropertyChanged("CalculatedTotalDiscount")
        End Set
    End Property

#Region "Generated Code: Methods"

    ''' <summary>
    ''' Each of these three overrides writes to the base first and only then raises the
    ''' notifications. A listener reacting to a notification therefore already sees the new base
    ''' value. The same three names are announced in the same order by each setter.
    ''' </summary>
    Overrides Property fldQuant As Decimal
        Get
            Return MyBase.fldQuant
        End Get
        Set(value As Decimal)
            MyBase.fldQuant = value
            Me.NotifyPropertyChanged("CalculatedTotalVAT")
            Me.NotifyPropertyChanged("CalculatedTotalPriceExclVAT")
            Me.NotifyPropertyChanged("CalculatedUnitPriceInclDiscount")
        End Set
    End Property

    Overrides Property fldDiscountPerc As Decimal
        Get
            Return MyBase.fldDiscountPerc
        End Get
        Set(value As Decimal)
            MyBase.fldDiscountPerc = value
            Me.NotifyPropertyChanged("CalculatedTotalVAT")
            Me.NotifyPropertyChanged("CalculatedTotalPriceExclVAT")
            Me.NotifyPropertyChanged("CalculatedUnitPriceInclDiscount")
        End Set
    End Property

    Overrides Property fldDiscount As Decimal
        Get
            Return MyBase.fldDiscount
        End Get
        Set(value As Decimal)
            MyBase.fldDiscount = value
            Me.NotifyPropertyChanged("CalculatedTotalVAT")
            Me.NotifyPropertyChanged("CalculatedTotalPriceExclVAT")
            Me.NotifyPropertyChanged("CalculatedUnitPriceInclDiscount")
        End Set
    End Property

    ''' <summary>
    ''' Only ArticleObject is reset here. The calculated amounts keep their last values after Clear.
    ''' </summary>
    Overrides Sub Clear()
        MyBase.Clear()
        ArticleObject = Nothing

    End Sub

#End Region
End Class
End Namespace
