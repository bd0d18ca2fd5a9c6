' Bindable article model. Every setter stores into its private field first and then calls the
' inherited NotifyPropertyChanged, so a listener reading the property sees the new value. Several
' setters chain into others: each price derives a Has flag, each Has flag and ArticleExistsForAPF
' derive a Not flag, and IsAlter and IsNotAlter clear each other when set True. New runs Clear to
' set starting values, the Fill methods copy text fields to and from other article shapes, and
' DeepClone copies the state, cloning the Alters list.
Imports WellaVan

Public Class TArticleType
    Inherits GLBTypeBase

    Private pvName As String

    Public Property Name As String
        Get
            Return pvName
        End Get
        Set(ByVal value As String)
            pvName = value
            NotifyPropertyChanged("Name")
        End Set
    End Property

    Private pvBrand As String

    Public Property Brand As String
        Get
            Return pvBrand
        End Get
        Set(ByVal value As String)
            pvBrand = value
            NotifyPropertyChanged("Brand")
        End Set
    End Property

    Private pvDescription1 As String

    Public Property Description1 As String
        Get
            Return pvDescription1
        End Get
        Set(ByVal value As String)
            pvDescription1 = value
            NotifyPropertyChanged("Description1")
        End Set
    End Property

    Private pvDescription2 As String

    Public Property Description2 As String
        Get
            Return pvDescription2
        End Get
        Set(ByVal value As String)
            pvDescription2 = value
            NotifyPropertyChanged("Description2")
        End Set
    End Property

    Private pvDescription3 As String

    Public Property Description3 As String
        Get
            Return pvDescription3
        End Get
        Set(ByVal value As String)
            pvDescription3 = value
            NotifyPropertyChanged("Description3")
        End Set
    End Property

    Private pvPurchasePrice As Decimal

    Public Property PurchasePrice As Decimal
        Get
            Return pvPurchasePrice
        End Get
        Set(ByVal value As Decimal)
            pvPurchasePrice = value
            NotifyPropertyChanged("PurchasePrice")
            ' Reading the property returns the field just stored. Setting 0 raises three
            ' notifications: PurchasePrice, then HasPurchasePrice False, then NotHasPurchasePrice
            ' True. Setting 12.5 gives HasPurchasePrice True and NotHasPurchasePrice False; any
            ' nonzero value, negative included, counts as having a price.
            If PurchasePrice = 0 Then
                HasPurchasePrice = False
            Else
                HasPurchasePrice = True
            End If
        End Set
    End Property

    Private pvDiscount As Decimal

    Public Property Discount As Decimal
        Get
            Return pvDiscount
        End Get
        Set(ByVal value As Decimal)
            pvDiscount = value
            NotifyPropertyChanged("Discount")
        End Set
    End Property

    Private pvSalesPrice As Decimal

    Public Property SalesPrice As Decimal
        Get
            Return pvSalesPrice
        End Get
        Set(ByVal value As Decimal)
            pvSalesPrice = value
            NotifyPropertyChanged("SalesPrice")
            ' Same rule as PurchasePrice: only exactly 0 makes HasSalesPrice False, and
            ' NotHasSalesPrice follows through the HasSalesPrice setter.
            If SalesPrice = 0 Then
                HasSalesPrice = False
            Else
                HasSalesPrice = True
            End If
        End Set
    End Property

    Private pvLastRepla As TArticleType

    Public Property LastRepla As TArticleType
        Get
            Return pvLastRepla
        End Get
        Set(ByVal value As TArticleType)
            pvLastRepla = value
            NotifyPropertyChanged("LastRepla")
        End Set
    End Property

    Private pvAlters As TArticleCollObsType
    ''' <summary>
    ''' HasAlters is not derived from this collection; replacing or emptying Alters leaves HasAlters
    ''' unchanged, and Nothing is allowed, as Clear sets it.
    ''' </summary>
    Public Property Alters As TArticleCollObsType
        Get
            Return pvAlters
        End Get
        Set(ByVal value As TArticleCollObsType)
            pvAlters = value
            NotifyPropertyChanged("Alters")
        End Set
    End Property

    Private pvImageUrl As String

    Public Property ImageUrl As String
        Get
            Return pvImageUrl
        End Get
        Set(ByVal value As String)
            pvImageUrl = value
            NotifyPropertyChanged("ImageUrl")
        End Set
    End Property

    Private pvArticleExistsForAPF As Boolean

    Public Property ArticleExistsForAPF As Boolean
        Get
            Return pvArticleExistsForAPF
        End Get
        Set(ByVal value As Boolean)
            pvArticleExistsForAPF = value
            NotifyPropertyChanged("ArticleExistsForAPF")
            ' Derivation runs one way only: setting NotArticleExistsForAPF directly does not
            ' update ArticleExistsForAPF, so the two stay complementary only while this setter is
            ' used.
            NotArticleExistsForAPF = Not ArticleExistsForAPF
        End Set
    End Property

    Private pvNotArticleExistsForAPF As Boolean

    Public Property NotArticleExistsForAPF As Boolean
        Get
            Return pvNotArticleExistsForAPF
        End Get
        Set(ByVal value As Boolean)
            pvNotArticleExistsForAPF = value
            NotifyPropertyChanged("NotArticleExistsForAPF")
        End Set
    End Property

    Private pvHasPurchasePrice As Boolean

    Public Property HasPurchasePrice As Boolean
        Get
            Return pvHasPurchasePrice
        End Get
        Set(ByVal value As Boolean)
            pvHasPurchasePrice = value
            NotifyPropertyChanged("HasPurchasePrice")
            ' NotHasPurchasePrice follows this value whenever this setter runs; setting it
            ' directly, as DeepClone does, overrides the value derived from PurchasePrice.
            ' NotHasSalesPrice works the same way.
            NotHasPurchasePrice = Not HasPurchasePrice
        End Set
    End Property

    Private pvNotHasPurchasePrice As Boolean

    Public Property NotHasPurchasePrice As Boolean
        Get
            Return pvNotHasPurchasePrice
        End Get
        Set(ByVal value As Boolean)
            pvNotHasPurchasePrice = value
            NotifyPropertyChanged("NotHasPurchasePrice")
        End Set
    End Property

    Private pvHasSalesPrice As Boolean

    Public Property HasSalesPrice As Boolean
        Get
            Return pvHasSalesPrice
        End Get
        Set(ByVal value As Boolean)
            pvHasSalesPrice = value
            NotifyPropertyChanged("HasSalesPrice")
            NotHasSalesPrice = Not HasSalesPrice
        End Set
    End Property

    Private pvNotHasSalesPrice As Boolean

    Public Property NotHasSalesPrice As Boolean
        Get
            Return pvNotHasSalesPrice
        End Get
        Set(ByVal value As Boolean)
            pvNotHasSalesPrice = value
            NotifyPropertyChanged("NotHasSalesPrice")
        End Set
    End Property

    Private pvIsAlter As Boolean

    Public Property IsAlter As Boolean
        Get
            Return pvIsAlter
        End Get
        Set(ByVal value As Boolean)
            pvIsAlter = value
            NotifyPropertyChanged("IsAlter")
            ' Only True propagates. IsAlter = True forces IsNotAlter False, and the chain stops
            ' there because that setter acts only on True. IsAlter = False leaves IsNotAlter as it
            ' was, so both can be False.
            If IsAlter = True Then
                IsNotAlter = False
            End If
        End Set
    End Property

    Private pvIsNotAlter As Boolean

    Public Property IsNotAlter As Boolean
        Get
            Return pvIsNotAlter
        End Get
        Set(ByVal value As Boolean)
            pvIsNotAlter = value
            NotifyPropertyChanged("IsNotAlter")
            ' This mirrors the IsAlter rule; each setter calls the other only on True, so the
            ' chain ends after one step.
            If IsNotAlter = True Then
                IsAlter = False
            End If
        End Set
    End Property

    Private pvHasAlters As Boolean

    Public Property HasAlters As Boolean
        Get
            Return pvHasAlters
        End Get
        Set(ByVal value As Boolean)
            pvHasAlters = value
            NotifyPropertyChanged("HasAlters")
        End Set
    End Property

    Public Sub New()
        ' Clear is an override, so when a subclass overrides it again, that version runs here
        ' before the subclass constructor body.
        Clear()
    End Sub

    ''' <summary>
    ''' Brand, Discount, ArticleExistsForAPF and HasAlters are not reset. After
    ''' New, IsNotAlter is True, both Has price flags are False and both Not price flags are
    ''' True.
    ''' </summary>
    Public Overrides Sub Clear()
        Name = String.Empty
        Description1 = String.Empty
        Description2 = String.Empty
        Description3 = String.Empty
        PurchasePrice = 0
        SalesPrice = 0
        LastRepla = Nothing
        Alters = Nothing
        ' Through its setter this also sets IsAlter False. NotArticleExistsForAPF is not set
        ' either, so after New both APF flags are False.
        IsNotAlter = True
        ImageUrl = String.Empty
    End Sub

    Public Sub FillTypeFromARTArtic(lTARTArtic As EXT.TARTArticExt)
        Name = lTARTArtic.fldName
        Description1 = lTARTArtic.fldDescription1
        Description2 = lTARTArtic.fldDescription2
        Description3 = lTARTArtic.fldDescription3
        ' ImageUri must be set and absolute, because AbsoluteUri throws InvalidOperationException
        ' for a relative Uri. Prices, brand and flags are left unchanged.
        ImageUrl = lTARTArtic.ImageUri.AbsoluteUri
    End Sub

    ''' <summary>
    ''' Copies only the name and three descriptions; ImageUrl, prices and flags keep their current
    ''' values.
    ''' </summary>
    Public Sub FillTypeThrift(pTARTArticStruct As BriteVex.STRUCT.TARTARTICStruct)
        Name = pTARTArticStruct.fldName
        Description1 = pTARTArticStruct.fldDescription1
        Description2 = pTARTArticStruct.fldDescription2
        Description3 = pTARTArticStruct.fldDescription3
    End Sub

    Public Function FillStruct() As BriteVex.STRUCT.TARTARTICStruct
        ' The implicit return variable FillStruct is filled through With and returned at End
        ' Function; only these four fields are written here.
        With FillStruct
            .fldName = Name
            .fldDescription1 = Description1
            .fldDescription2 = Description2
            .fldDescription3 = Description3
        End With
    End Function

    Public Overridable Function DeepClone() As TArticleType
        Dim lClonedTArticleType As TArticleType = New TArticleType
        ' Order matters: each derived flag is copied after the value it derives from, so the
        ' explicit copy overrides the derivation and the clone matches the source even where the
        ' source's flags were set out of step.
        lClonedTArticleType.ArticleExistsForAPF = ArticleExistsForAPF
        lClonedTArticleType.NotArticleExistsForAPF = NotArticleExistsForAPF
        lClonedTArticleType.Name = Name
        lClonedTArticleType.Description1 = Description1
        lClonedTArticleType.Description2 = Description2
        lClonedTArticleType.Description3 = Description3
        lClonedTArticleType.PurchasePrice = PurchasePrice
        lClonedTArticleType.HasPurchasePrice = HasPurchasePrice
        lClonedTArticleType.NotHasPurchasePrice = NotHasPurchasePrice
        lClonedTArticleType.Discount = Discount
        lClonedTArticleType.SalesPrice = SalesPrice
        lClonedTArticleType.HasSalesPrice = HasSalesPrice
        lClonedTArticleType.NotHasSalesPrice = NotHasSalesPrice
        ' LastRepla is shared by reference, so clone and source point to the same article object.
        lClonedTArticleType.LastRepla = LastRepla
        ' Alters.DeepClone calls this method for each item, so nested Alters are cloned too;
        ' Nothing stays Nothing.
        If Alters IsNot Nothing Then
            lClonedTArticleType.Alters = Alters.DeepClone()
        Else
            lClonedTArticleType.Alters = Alters
        End If
        ' If the source has IsAlter True, the clone gets IsAlter True and IsNotAlter False. If the
        ' source has both False, New left IsNotAlter True, and the next line sets it False, so the
        ' clone matches.
        lClonedTArticleType.IsAlter = IsAlter
        lClonedTArticleType.IsNotAlter = IsNotAlter
        lClonedTArticleType.Brand = Brand
        lClonedTArticleType.HasAlters = HasAlters
        lClonedTArticleType.ImageUrl = ImageUrl
        Return lClonedTArticleType
    End Function

End Class
