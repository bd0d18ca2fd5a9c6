Imports BriteVex.EXT

Namespace TYPES
    ''' <summary>
    ''' Price data for one article: gross, net, calculated and scrap values, each also incl. VAT,
    ''' plus discount, minimum order quantity, the multiply flag and a list of alternative articles
    ''' held as this same type.
    ''' </summary>
    Public Class TINVArticlePriceInfoType
        Inherits WellaVan.GLBTypeBase

#Region "Properties"

        ''' <summary>
        ''' Each setter below stores the value and then raises NotifyPropertyChanged with the
        ''' property name as a string literal. The compiler does not check that literal, so renaming
        ''' a property means renaming its string too. There is no equality check, so every
        ''' assignment raises a notification, even one that writes the same value.
        ''' </summary>
        Private pvflxArticleName As String
        Public Property flxArticleName() As String
            Get
                Return pvflxArticleName
            End Get
            Set(value As String)
                pvflxArticleName = value
                NotifyPropertyChanged("flxArticleName")
            End Set
        End Property

        ''' <summary>
        ''' The plain and incl. VAT forms of each price are separate fields. Nothing in this class
        ''' derives one from the other, so whoever sets one must set its pair as well.
        ''' </summary>
        Private pvflxCalculatedPrice As Decimal
        Public Property flxCalculatedPrice() As Decimal
            Get
                Return pvflxCalculatedPrice
            End Get
            Set(value As Decimal)
                pvflxCalculatedPrice = value
                NotifyPropertyChanged("flxCalculatedPrice")
            End Set
        End Property

        Private pvflxCalculatedPriceInclVat As Decimal
        Public Property flxCalculatedPriceInclVat() As Decimal
            Get
                Return pvflxCalculatedPriceInclVat
            End Get
            Set(value As Decimal)
                pvflxCalculatedPriceInclVat = value
                NotifyPropertyChanged("flxCalculatedPriceInclVat")
            End Set
        End Property

        ''' <summary>
        ''' Stored as given and copied to both structs. No method here applies it to the gross or
        ''' net price.
        ''' </summary>
        Private pvflxDiscount As Decimal
        Public Property flxDiscount() As Decimal
            Get
                Return pvflxDiscount
            End Get
            Set(value As Decimal)
                pvflxDiscount = value
                NotifyPropertyChanged("flxDiscount")
            End Set
        End Property

        ''' <summary>
        ''' Gross, net and scrap values follow the same pattern as the calculated price: each has an
        ''' independent incl. VAT twin, and both fill methods copy the two as they are.
        ''' </summary>
        Private pvflxGrossPrice As Decimal
        Public Property flxGrossPrice() As Decimal
            Get
                Return pvflxGrossPrice
            End Get
            Set(value As Decimal)
                pvflxGrossPrice = value
                NotifyPropertyChanged("flxGrossPrice")
            End Set
        End Property

        Private pvflxGrossPriceInclVat As Decimal
        Public Property flxGrossPriceInclVat() As Decimal
            Get
                Return pvflxGrossPriceInclVat
            End Get
            Set(value As Decimal)
                pvflxGrossPriceInclVat = value
                NotifyPropertyChanged("flxGrossPriceInclVat")
            End Set
        End Property

        ''' <summary>
        ''' A plain flag copied into both structs. This class never sets it to True itself, and
        ''' Clear sets it to False.
        ''' </summary>
        Private pvflxIsCalculated As Boolean
        Public Property flxIsCalculated() As Boolean
            Get
                Return pvflxIsCalculated
            End Get
            Set(value As Boolean)
                pvflxIsCalculated = value
                NotifyPropertyChanged("flxIsCalculated")
            End Set
        End Property

        Private pvflxNetPrice As Decimal
        Public Property flxNetPrice() As Decimal
            Get
                Return pvflxNetPrice
            End Get
            Set(value As Decimal)
                pvflxNetPrice = value
                NotifyPropertyChanged("flxNetPrice")
            End Set
        End Property

        Private pvflxNetPriceInclVat As Decimal
        Public Property flxNetPriceInclVat() As Decimal
            Get
                Return pvflxNetPriceInclVat
            End Get
            Set(value As Decimal)
                pvflxNetPriceInclVat = value
                NotifyPropertyChanged("flxNetPriceInclVat")
            End Set
        End Property

        Private pvflxScrapValue As Decimal
        Public Property flxScrapValue() As Decimal
            Get
                Return pvflxScrapValue
            End Get
            Set(value As Decimal)
                pvflxScrapValue = value
                NotifyPropertyChanged("flxScrapValue")
            End Set
        End Property

        Private pvflxScrapValueInclVat As Decimal
        Public Property flxScrapValueInclVat() As Decimal
            Get
                Return pvflxScrapValueInclVat
            End Get
            Set(value As Decimal)
                pvflxScrapValueInclVat = value
                NotifyPropertyChanged("flxScrapValueInclVat")
            End Set
        End Property

        ''' <summary>
        ''' Both fill methods call FillStruct_V1 on this object at conversion time. Each struct
        ''' therefore reflects the article's state at the moment of the call, not the moment it was
        ''' assigned.
        ''' </summary>
        Private pvflxTARTArtic As TARTArticExt
        Public Property flxTARTArtic() As TARTArticExt
            Get
                Return pvflxTARTArtic
            End Get
            Set(value As TARTArticExt)
                pvflxTARTArtic = value
                NotifyPropertyChanged("flxTARTArtic")
            End Set
        End Property

        Private pvflxMinimumOrderQuantity As Decimal
        Public Property flxMinimumOrderQuantity() As Decimal
            Get
                Return pvflxMinimumOrderQuantity
            End Get
            Set(value As Decimal)
                pvflxMinimumOrderQuantity = value
                NotifyPropertyChanged("flxMinimumOrderQuantity")
            End Set
        End Property

        Private pvflxMultiply As Boolean
        Public Property flxMultiply() As Boolean
            Get
                Return pvflxMultiply
            End Get
            Set(value As Boolean)
                pvflxMultiply = value
                NotifyPropertyChanged("flxMultiply")
            End Set
        End Property

        ''' <summary>
        ''' Alternatives are instances of this type. FillStruct converts each one through
        ''' FillCollItemStruct, which copies no alternatives, so only one level of alternatives
        ''' survives the conversion.
        ''' </summary>
        Private pvflxTINVArticlePriceInfoCollObsAlternatives As TINVArticlePriceInfoCollObsType
        ''' <summary>
        ''' The setter fires only when the whole collection is replaced. Adding or removing
        ''' alternatives inside the collection does not go through this setter.
        ''' </summary>
        Public Property flxTINVArticlePriceInfoCollObsAlternatives() As TINVArticlePriceInfoCollObsType
            Get
                Return pvflxTINVArticlePriceInfoCollObsAlternatives
            End Get
            Set(value As TINVArticlePriceInfoCollObsType)
                pvflxTINVArticlePriceInfoCollObsAlternatives = value
                NotifyPropertyChanged("flxTINVArticlePriceInfoCollObsAlternatives")
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Clear installs a new article and an empty alternatives collection. FillStruct depends on
        ''' both: it calls flxTARTArtic.FillStruct_V1 and reads the alternatives Count, and it
        ''' throws a NullReferenceException if either one is Nothing.
        ''' </summary>
        Public Overrides Sub Clear()

            ' Clear assigns through the properties rather than the private fields, so each reset
            ' raises its own change notification.
            flxArticleName = String.Empty
            flxCalculatedPrice = 0
            flxCalculatedPriceInclVat = 0
            flxDiscount = 0
            flxGrossPrice = 0
            flxGrossPriceInclVat = 0
            flxIsCalculated = False
            flxNetPrice = 0
            flxNetPriceInclVat = 0
            flxScrapValue = 0
            flxScrapValueInclVat = 0
            ' Replaces the reference instead of clearing the old article. A caller still holding
            ' the previous TARTArticExt keeps its data unchanged.
            flxTARTArtic = New TARTArticExt
            flxTINVArticlePriceInfoCollObsAlternatives = New TINVArticlePriceInfoCollObsType

        End Sub

        ''' <summary>
        ''' Builds the transport struct for this article together with its alternatives.
        ''' flxTGLBReturn always starts as a new TGLBReturnStruct.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TYPES.TINVArticlePriceInfoStruct

            Dim vTINVArticlePriceInfoStruct As New NorriNix.STRUCT.TYPES.TINVArticlePriceInfoStruct(True)

            vTINVArticlePriceInfoStruct.flxArticleName = Me.flxArticleName
            vTINVArticlePriceInfoStruct.flxCalculatedPrice = Me.flxCalculatedPrice
            vTINVArticlePriceInfoStruct.flxCalculatedPriceInclVat = Me.flxCalculatedPriceInclVat
            vTINVArticlePriceInfoStruct.flxDiscount = Me.flxDiscount
            vTINVArticlePriceInfoStruct.flxGrossPrice = Me.flxGrossPrice
            vTINVArticlePriceInfoStruct.flxGrossPriceInclVat = Me.flxGrossPriceInclVat
            vTINVArticlePriceInfoStruct.flxIsCalculated = Me.flxIsCalculated
            vTINVArticlePriceInfoStruct.flxMinimumOrderQuantity = Me.flxMinimumOrderQuantity
            vTINVArticlePriceInfoStruct.flxMultiply = Me.flxMultiply
            vTINVArticlePriceInfoStruct.flxScrapValue = Me.flxScrapValue
            vTINVArticlePriceInfoStruct.flxScrapValueInclVat = Me.flxScrapValueInclVat
            ' This runs before the alternatives loop. If flxTARTArtic is Nothing, the method fails
            ' here before any alternative is converted.
            vTINVArticlePriceInfoStruct.flxTARTARTICStruct_V1 = Me.flxTARTArtic.FillStruct_V1
            ' A fresh return struct is built on every call. Nothing from an earlier conversion is
            ' carried over.
            vTINVArticlePriceInfoStruct.flxTGLBReturn = New WellaVan.STRUCT.TGLBReturnStruct()

            Dim vSTINVArticlePriceInfoCollItemStruct As NorriNix.STRUCT.TYPES.TINVArticlePriceInfoCollItemStruct

            ' The loop runs from 0 to Count - 1. With an empty collection that is 0 To -1, so the
            ' body never runs and the struct is returned with no alternatives. With three
            ' alternatives, indices 0, 1 and 2 are appended in that order, so the struct keeps the
            ' collection's order.
            For vIndex As Integer = 0 To Me.flxTINVArticlePriceInfoCollObsAlternatives.Count - 1

                ' Each element is read by index and converted at once. An element that is Nothing,
                ' or one whose flxTARTArtic is Nothing, stops the whole conversion with an
                ' exception.
                vSTINVArticlePriceInfoCollItemStruct = Me.flxTINVArticlePriceInfoCollObsAlternatives(vIndex).FillCollItemStruct
                vTINVArticlePriceInfoStruct.flxTINVArticlePriceInfoAlternativesStructColl.Add(vSTINVArticlePriceInfoCollItemStruct)

            Next

            ' The caller receives a newly built struct on each call. Calling FillStruct twice
            ' yields two separate structs.
            Return vTINVArticlePriceInfoStruct

        End Function

        ''' <summary>
        ''' Flat form of this article, used as one element of an alternatives list. It copies the
        ''' same fields as FillStruct but leaves out the alternatives, so conversion never goes
        ''' deeper than one level and alternatives that refer to each other cannot loop.
        ''' </summary>
        Public Function FillCollItemStruct() As NorriNix.STRUCT.TYPES.TINVArticlePriceInfoCollItemStruct

            ' Built the same way as in FillStruct, but no alternatives collection is touched
            ' afterwards. The item's own alternatives collection, if it has one, stays as the
            ' constructor left it.
            Dim vTINVArticlePriceInfoCollItemStruct As New NorriNix.STRUCT.TYPES.TINVArticlePriceInfoCollItemStruct(True)

            vTINVArticlePriceInfoCollItemStruct.flxArticleName = Me.flxArticleName
            vTINVArticlePriceInfoCollItemStruct.flxCalculatedPrice = Me.flxCalculatedPrice
            vTINVArticlePriceInfoCollItemStruct.flxCalculatedPriceInclVat = Me.flxCalculatedPriceInclVat
            vTINVArticlePriceInfoCollItemStruct.flxDiscount = Me.flxDiscount
            vTINVArticlePriceInfoCollItemStruct.flxGrossPrice = Me.flxGrossPrice
            vTINVArticlePriceInfoCollItemStruct.flxGrossPriceInclVat = Me.flxGrossPriceInclVat
            vTINVArticlePriceInfoCollItemStruct.flxIsCalculated = Me.flxIsCalculated
            vTINVArticlePriceInfoCollItemStruct.flxMinimumOrderQuantity = Me.flxMinimumOrderQuantity
            vTINVArticlePriceInfoCollItemStruct.flxMultiply = Me.flxMultiply
            vTINVArticlePriceInfoCollItemStruct.flxScrapValue = Me.flxScrapValue
            vTINVArticlePriceInfoCollItemStruct.flxScrapValueInclVat = Me.flxScrapValueInclVat
            ' Called once for every alternative that FillStruct converts. Every alternative
            ' therefore needs an article set, which Clear provides.
            vTINVArticlePriceInfoCollItemStruct.flxTARTARTICStruct_V1 = Me.flxTARTArtic.FillStruct_V1
            ' As in FillStruct, the return struct starts new and carries no state from this
            ' object.
            vTINVArticlePriceInfoCollItemStruct.flxTGLBReturn = New WellaVan.STRUCT.TGLBReturnStruct

            Return vTINVArticlePriceInfoCollItemStruct

        End Function

#End Region

    End Class

End Namespace
