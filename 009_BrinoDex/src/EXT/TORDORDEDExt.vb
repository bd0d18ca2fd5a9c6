' Extends the base order-detail record with values loaded or computed for display and editing:
' customer and category data, permission switches, stock and purchase quantities, VAT-inclusive
' totals and related child collections. Several Boolean properties have no field of their own but
' read and write single bits of the inherited fldFlagSet1, with committed price and committed
' discount cleared against each other when either is switched on. Overridden base fields add
' change notices for the computed properties that read them, so totals and state texts refresh
' after price, quantity, VAT or state change. Each HasNot property is the inverse of a positive
' one and delegates its setter to it. Clear resets the base record and then each added backing
' field, giving the collections new instances.
Option Strict Off
Namespace EXT
''' <summary>
''' Serializable requires every field type held here, including the article and all child
''' collections, to be serializable when an instance is serialized.
''' </summary>
<Serializable>
Public Class TORDORDEDExt

    Inherits BrinoDex.BASE.TORDORDEDBase

    ''' <summary>
    ''' Backing fields for the properties below; setters store values unchecked and then raise
    ''' change notices.
    ''' </summary>
    Private pvCanBeDeleted As Boolean
    Private pvCanChangeProduct As Boolean
    Private pvCanCreateCreditNote As Boolean
    Private pvCanQuantityChange As Boolean
    Private pvCategoryName As String
    Private pvCreationDate As Date
    Private pvCustomerId As Long
    Private pvCustomerName As String
    Private pvHasBrutoPrice As Boolean
    Private pvInProcess As Decimal
    Private pvIsEOL As Boolean
    Private pvMinOrderQuantity As Decimal
    Private pvMultiply As Boolean
    Private pvOrderLineScrap As Integer
    Private pvPriceDifferenceIndicator As Integer
    Private pvQuantFromLocalStock As Decimal
    Private pvTag As String
    ''' <summary>
    ''' Related article and child collections; Clear gives each of these a new instance instead of
    ''' Nothing.
    ''' </summary>
    Private pvTARTArtic As BriteVex.EXT.TARTArticExt
    Private pvTORDAlternativeCollObs As TYPES.TORDAlternativeCollObsType
    Private pvTORDLINDTColl As TORDLINDTCollExt
    Private pvTORDLINHDColl As TORDLINHDCollExt
    Private pvTORDLINHDCollObs As TORDLINHDCollObsExt
    Private pvTORDPACKACollObs As TORDPACKACollObsExt
    Private pvTORDFreeStockInfoCollObs As TYPES.TORDStockInfoCollObsType
    Private pvTPRPPrpgrCollObs As NorvaTo.EXT.TPRPPrpgrCollObsExt
    Private pvTPRPPrpvaCollObs As NorvaTo.EXT.TPRPPrpvaCollObsExt
    Private pvVATPerc As Decimal

    ''' <summary>
    ''' Purchase order id and line values, both reset to 0 by Clear.
    ''' </summary>
    Private pvPurchaseOrderId As Long
    Private pvPurchaseOrderLine As Integer

    ''' <summary>
    ''' Adds VAT as a percentage in Decimal arithmetic: fldCalcPrice 10.00 with VATPerc 21 gives
    ''' 10.00 × 1.21 = 12.10; VATPerc 0 returns the price unchanged. There is no rounding here.
    ''' </summary>
    Public ReadOnly Property CalcPriceInclVAT As Decimal
        Get
            Return fldCalcPrice * (1 + VATPerc / 100)
        End Get
    End Property

    Public Property CanBeDeleted As Boolean
        Get
            Return pvCanBeDeleted
        End Get
        Set(ByVal value As Boolean)
            pvCanBeDeleted = value
            ' CanNotBeDeleted is computed from this flag and raises nothing itself, so its name is
            ' announced here as well.
            NotifyPropertyChanged("CanBeDeleted")
            NotifyPropertyChanged("CanNotBeDeleted")
        End Set
    End Property

    Public Property CanChangeProduct As Boolean
        Get
            Return pvCanChangeProduct
        End Get
        Set(ByVal value As Boolean)
            pvCanChangeProduct = value
            NotifyPropertyChanged("CanChangeProduct")
        End Set
    End Property

    Public Property CanCreateCreditNote As Boolean
        Get
            Return pvCanCreateCreditNote
        End Get
        Set(ByVal value As Boolean)
            pvCanCreateCreditNote = value
            NotifyPropertyChanged("CanCreateCreditNote")
        End Set
    End Property

    Public ReadOnly Property CanNotBeDeleted As Boolean
        Get
            Return Not CanBeDeleted
        End Get
    End Property

    Public Property CanQuantityChange As Boolean
        Get
            Return pvCanQuantityChange
        End Get
        Set(ByVal value As Boolean)
            pvCanQuantityChange = value
            NotifyPropertyChanged("CanQuantityChange")
        End Set
    End Property

    Public Property CategoryName As String
        Get
            Return pvCategoryName
        End Get
        Set(ByVal value As String)
            pvCategoryName = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property CreationDate As Date
        Get
            Return pvCreationDate
        End Get
        Set(ByVal value As Date)
            pvCreationDate = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property CustomerId As Long
        Get
            Return pvCustomerId
        End Get
        Set(ByVal value As Long)
            pvCustomerId = value
            NotifyPropertyChanged("CustomerId")
        End Set
    End Property

    Public Property CustomerName As String
        Get
            Return pvCustomerName
        End Get
        Set(ByVal value As String)
            pvCustomerName = value
            NotifyPropertyChanged("CustomerName")
        End Set
    End Property

    ''' <summary>
    ''' Overridden so that a price change also announces the three values computed from it:
    ''' CalcPriceInclVAT, TotalOrderLine and TotalOrderLineInclVAT.
    ''' </summary>
    Public Overrides Property fldCalcPrice As Decimal
        Get
            Return MyBase.fldCalcPrice
        End Get
        Set(value As Decimal)
            MyBase.fldCalcPrice = value
            NotifyPropertyChanged("CalcPriceInclVAT")
            NotifyPropertyChanged("TotalOrderLine")
            NotifyPropertyChanged("TotalOrderLineInclVAT")
        End Set
    End Property

    ''' <summary>
    ''' Only adds a notice under the name CalculatedPriceBackground, so anything bound to that name
    ''' re-reads after a net price change.
    ''' </summary>
    Public Overrides Property fldNetPrice As Decimal
        Get
            Return MyBase.fldNetPrice
        End Get
        Set(value As Decimal)
            MyBase.fldNetPrice = value
            NotifyPropertyChanged("CalculatedPriceBackground")
        End Set
    End Property

    ''' <summary>
    ''' Order id and order line both announce CalculatedPropertyPointerId, so a change to either
    ''' part makes listeners on that name re-read it.
    ''' </summary>
    Public Overrides Property fldOrderId As Long
        Get
            Return MyBase.fldOrderId
        End Get
        Set(value As Long)
            MyBase.fldOrderId = value
            NotifyPropertyChanged("CalculatedPropertyPointerId")
        End Set
    End Property

    Public Overrides Property fldOrderLine As Integer
        Get
            Return MyBase.fldOrderLine
        End Get
        Set(value As Integer)
            MyBase.fldOrderLine = value
            NotifyPropertyChanged("CalculatedPropertyPointerId")
        End Set
    End Property

    ''' <summary>
    ''' The two line totals multiply by this quantity, so both are announced when it changes.
    ''' </summary>
    Public Overrides Property fldQuantityOrdered As Decimal
        Get
            Return MyBase.fldQuantityOrdered
        End Get
        Set(value As Decimal)
            MyBase.fldQuantityOrdered = value
            NotifyPropertyChanged("TotalOrderLine")
            NotifyPropertyChanged("TotalOrderLineInclVAT")
        End Set
    End Property

    Public Property HasBrutoPrice As Boolean
        Get
            Return pvHasBrutoPrice
        End Get
        Set(ByVal value As Boolean)
            pvHasBrutoPrice = value
            NotifyPropertyChanged("HasBrutoPrice")
            NotifyPropertyChanged("HasNotBrutoPrice")
        End Set
    End Property

    ''' <summary>
    ''' Committed discount is bit value 2 of fldFlagSet1; the getter tests only that bit and ignores
    ''' the others.
    ''' </summary>
    Public Property HasCommittedDiscount As Boolean
        Get
            If (fldFlagSet1 And 2) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            ' Switching on from off sets bit 2 and then clears bit 1 if present, so price and
            ' discount are not both committed after this path; if bit 2 was already set nothing
            ' changes, bit 1 included.
            If value = True Then
                If (fldFlagSet1 And 2) = 0 Then
                    fldFlagSet1 = fldFlagSet1 Or 2 'zetten
                    ' Example: fldFlagSet1 = 17 (bits 16 and 1) becomes 17 Or 2 = 19, then 19 Xor
                    ' 1 = 18, keeping the fixed-gross-price bit and leaving only the discount
                    ' commitment.
                    If (fldFlagSet1 And 1) > 0 Then
                        fldFlagSet1 = fldFlagSet1 Xor 1 'Uitzetten
                    End If
                End If
            Else
                If (fldFlagSet1 And 2) > 0 Then
                    ' Xor is applied only after checking the bit is set, so here it always clears;
                    ' on a clear bit Xor would set it instead.
                    fldFlagSet1 = fldFlagSet1 Xor 2 'uitzetten
                End If
            End If
            ' All four names are announced because one call can change both the discount and price
            ' bits and their inverses.
            NotifyPropertyChanged("HasCommittedDiscount")
            NotifyPropertyChanged("HasNotCommittedDiscount")
            NotifyPropertyChanged("HasCommittedPrice")
            NotifyPropertyChanged("HasNotCommittedPrice")
        End Set
    End Property

    ''' <summary>
    ''' Committed price is bit value 1 of fldFlagSet1, handled as the mirror of
    ''' HasCommittedDiscount.
    ''' </summary>
    Public Property HasCommittedPrice As Boolean
        Get
            If (fldFlagSet1 And 1) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                If (fldFlagSet1 And 1) = 0 Then
                    fldFlagSet1 = fldFlagSet1 Or 1 'zetten
                    ' Example: fldFlagSet1 = 2 becomes 2 Or 1 = 3, then 3 Xor 2 = 1, so the
                    ' discount commitment is dropped in favour of the price.
                    If (fldFlagSet1 And 2) > 0 Then
                        fldFlagSet1 = fldFlagSet1 Xor 2 'uitzetten
                    End If
                End If
            Else
                If (fldFlagSet1 And 1) > 0 Then
                    fldFlagSet1 = fldFlagSet1 Xor 1 'uitzetten
                End If
            End If
            NotifyPropertyChanged("HasCommittedPrice")
            NotifyPropertyChanged("HasNotCommittedPrice")
            NotifyPropertyChanged("HasCommittedDiscount")
            NotifyPropertyChanged("HasNotCommittedDiscount")
        End Set
    End Property

    ''' <summary>
    ''' Fixed gross price is bit value 16 and is independent: setting or clearing it does not touch
    ''' the committed price or discount bits.
    ''' </summary>
    Public Property HasFixedGrossPrice As Boolean
        Get
            If (fldFlagSet1 And 16) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                If (fldFlagSet1 And 16) = 0 Then
                    fldFlagSet1 = fldFlagSet1 Or 16 'zetten
                End If
            Else
                If (fldFlagSet1 And 16) > 0 Then
                    fldFlagSet1 = fldFlagSet1 Xor 16 'uitzetten
                End If
            End If
            NotifyPropertyChanged("HasFixedGrossPrice")
            NotifyPropertyChanged("HasNotFixedGrossPrice")
        End Set
    End Property

    ''' <summary>
    ''' Inverse of HasBrutoPrice; the setter goes through HasBrutoPrice, whose setter announces both
    ''' names.
    ''' </summary>
    Public Property HasNotBrutoPrice As Boolean
        Get
            Return Not HasBrutoPrice
        End Get
        Set(value As Boolean)
            HasBrutoPrice = Not value
        End Set
    End Property

    ''' <summary>
    ''' The setter routes through HasCommittedDiscount, so the bit logic and its four notices are
    ''' reused and nothing is announced here directly.
    ''' </summary>
    Public Property HasNotCommittedDiscount As Boolean
        Get
            Return Not HasCommittedDiscount
        End Get
        Set(value As Boolean)
            HasCommittedDiscount = Not value
        End Set
    End Property

    ''' <summary>
    ''' Same delegation for the committed price: writing True here clears bit 1 through
    ''' HasCommittedPrice.
    ''' </summary>
    Public Property HasNotCommittedPrice As Boolean
        Get
            Return Not HasCommittedPrice
        End Get
        Set(value As Boolean)
            HasCommittedPrice = Not value
        End Set
    End Property

    Public Property HasNotFixedGrossPrice As Boolean
        Get
            Return Not HasFixedGrossPrice
        End Get
        Set(value As Boolean)
            HasFixedGrossPrice = Not value
        End Set
    End Property

    Public Property InProcess As Decimal
        Get
            Return pvInProcess
        End Get
        Set(ByVal value As Decimal)
            pvInProcess = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property IsEOL As Decimal
        Get
            Return pvIsEOL
        End Get
        Set(ByVal value As Decimal)
            pvIsEOL = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property MinOrderQuantity As Decimal
        Get
            Return pvMinOrderQuantity
        End Get
        Set(ByVal value As Decimal)
            pvMinOrderQuantity = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property Multiply As Boolean
        Get
            Return pvMultiply
        End Get
        Set(ByVal value As Boolean)
            pvMultiply = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' No-picking is bit value 8 of fldFlagSet1; the other bits are left as they are.
    ''' </summary>
    Public Property NoPicking As Boolean
        Get
            If (fldFlagSet1 And 8) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                If (fldFlagSet1 And 8) = 0 Then fldFlagSet1 = fldFlagSet1 Or 8 'zetten
            Else
                ' The guard before Xor matters: without it, turning off an already-off flag would
                ' turn bit 8 on.
                If (fldFlagSet1 And 8) > 0 Then fldFlagSet1 = fldFlagSet1 Xor 8 'uitzetten
            End If
            NotifyPropertyChanged()
        End Set
    End Property


    ''' <summary>
    ''' Direct picking is bit value 64, handled with the same guarded Or and Xor as NoPicking.
    ''' </summary>
    Public Property DirectPicking As Boolean
        Get
            If (fldFlagSet1 And 64) > 0 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                If (fldFlagSet1 And 64) = 0 Then fldFlagSet1 = fldFlagSet1 Or 64 'zetten
            Else
                If (fldFlagSet1 And 64) > 0 Then fldFlagSet1 = fldFlagSet1 Xor 64 'uitzetten
            End If
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property OrderLineScrap As Integer
        Get
            Return pvOrderLineScrap
        End Get
        Set(ByVal value As Integer)
            pvOrderLineScrap = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Casts the stored Long state to TORDOrderStateEnum and returns its description text from
    ''' EnumHelper; the cast does not check whether the number matches a member.
    ''' </summary>
    Public ReadOnly Property OrderLineStatus As String
        Get
            Return ENUMS.EnumHelper.GetEnumDescription(CType(fldTBL_ORDSTATE, ENUMS.TORDOrderStateEnum))
        End Get
    End Property
    ''' <summary>
    ''' A line counts as open only while its state is exactly 0; every other value, negative ones
    ''' included, gives False.
    ''' </summary>
    Public ReadOnly Property OrderLineOpen As Boolean
        Get
            If fldTBL_ORDSTATE = 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Property PriceDifferenceIndicator As Integer
        Get
            Return pvPriceDifferenceIndicator
        End Get
        Set(ByVal value As Integer)
            pvPriceDifferenceIndicator = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property QuantFromLocalStock As Decimal
        Get
            Return pvQuantFromLocalStock
        End Get
        Set(ByVal value As Decimal)
            pvQuantFromLocalStock = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property Tag As String
        Get
            Return pvTag
        End Get
        Set(ByVal value As String)
            pvTag = value
            NotifyPropertyChanged("Tag")
        End Set
    End Property

    Public Property TARTArtic As BriteVex.EXT.TARTArticExt
        Get
            Return pvTARTArtic
        End Get
        Set(ByVal value As BriteVex.EXT.TARTArticExt)
            pvTARTArtic = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property TORDAlternativeCollObs As TYPES.TORDAlternativeCollObsType
        Get
            Return pvTORDAlternativeCollObs
        End Get
        Set(ByVal value As TYPES.TORDAlternativeCollObsType)
            pvTORDAlternativeCollObs = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property TORDLINDTColl As TORDLINDTCollExt
        Get
            Return pvTORDLINDTColl
        End Get
        Set(ByVal value As TORDLINDTCollExt)
            pvTORDLINDTColl = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property TORDLINHDColl As TORDLINHDCollExt
        Get
            Return pvTORDLINHDColl
        End Get
        Set(ByVal value As TORDLINHDCollExt)
            pvTORDLINHDColl = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property TORDLINHDCollObs As TORDLINHDCollObsExt
        Get
            Return pvTORDLINHDCollObs
        End Get
        Set(ByVal value As TORDLINHDCollObsExt)
            pvTORDLINHDCollObs = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property TORDPACKACollObs As TORDPACKACollObsExt
        Get
            Return pvTORDPACKACollObs
        End Get
        Set(ByVal value As TORDPACKACollObsExt)
            pvTORDPACKACollObs = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property TORDFreeStockInfoCollObs As TYPES.TORDStockInfoCollObsType
        Get
            Return pvTORDFreeStockInfoCollObs
        End Get
        Set(ByVal value As TYPES.TORDStockInfoCollObsType)
            pvTORDFreeStockInfoCollObs = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Quantity times calculated price without VAT or rounding: 3 × 12.50 = 37.50.
    ''' </summary>
    Public ReadOnly Property TotalOrderLine As Decimal
        Get
            Return fldQuantityOrdered * fldCalcPrice
        End Get
    End Property

    ''' <summary>
    ''' Same quantity and price with the VAT factor of CalcPriceInclVAT applied: 3 × 12.50 × 1.21 =
    ''' 45.375, left unrounded.
    ''' </summary>
    Public ReadOnly Property TotalOrderLineInclVAT As Decimal
        Get
            Return fldQuantityOrdered * fldCalcPrice * (1 + VATPerc / 100)
        End Get
    End Property

    Public Property TPRPPrpgrCollObs As NorvaTo.EXT.TPRPPrpgrCollObsExt
        Get
            Return pvTPRPPrpgrCollObs
        End Get
        Set(ByVal value As NorvaTo.EXT.TPRPPrpgrCollObsExt)
            pvTPRPPrpgrCollObs = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property TPRPPrpvaCollObs As NorvaTo.EXT.TPRPPrpvaCollObsExt
        Get
            Return pvTPRPPrpvaCollObs
        End Get
        Set(ByVal value As NorvaTo.EXT.TPRPPrpvaCollObsExt)
            pvTPRPPrpvaCollObs = value
            NotifyPropertyChanged()
        End Set
    End Property


    ''' <summary>
    ''' VATPerc feeds CalcPriceInclVAT and TotalOrderLineInclVAT, so its setter announces the
    ''' computed totals alongside its own name.
    ''' </summary>
    Public Property VATPerc As Decimal
        Get
            Return pvVATPerc
        End Get
        Set(ByVal value As Decimal)
            pvVATPerc = value
            NotifyPropertyChanged("VATPerc")
            NotifyPropertyChanged("CalcPriceInclVAT")
            NotifyPropertyChanged("TotalOrderLine")
            NotifyPropertyChanged("TotalOrderLineInclVAT")
        End Set
    End Property

    ''' <summary>
    ''' Announces its own name and the two values derived from the state, OrderLineStatus and
    ''' OrderLineOpen.
    ''' </summary>
    Public Overrides Property fldTBL_ORDSTATE As Long
        Get
            Return MyBase.fldTBL_ORDSTATE
        End Get
        Set(value As Long)
            MyBase.fldTBL_ORDSTATE = value
            NotifyPropertyChanged("fldTBL_ORDSTATE")
            NotifyPropertyChanged("OrderLineStatus")
            NotifyPropertyChanged("OrderLineOpen")
        End Set
    End Property

    Public Property PurchaseOrderId As Long
        Get
            Return pvPurchaseOrderId
        End Get
        Set(value As Long)
            pvPurchaseOrderId = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property PurchaseOrderLine As Integer
        Get
            Return pvPurchaseOrderLine
        End Get
        Set(value As Integer)
            pvPurchaseOrderLine = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Resets the base record first and then each added value through its setter, so a change
    ''' notice is raised for each reset.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ' Assigning Nothing gives each type its default: False for Booleans, 0 for numbers and the
        ' default DateTime for CreationDate.
        CanBeDeleted = Nothing
        CanChangeProduct = Nothing
        CanCreateCreditNote = Nothing
        CanQuantityChange = Nothing
        CategoryName = String.Empty
        CreationDate = Nothing
        CustomerId = Nothing
        CustomerName = String.Empty
        HasBrutoPrice = Nothing
        InProcess = Nothing
        IsEOL = Nothing
        MinOrderQuantity = Nothing
        Multiply = Nothing
        OrderLineScrap = Nothing
        PriceDifferenceIndicator = Nothing
        QuantFromLocalStock = Nothing
        Tag = String.Empty
        ' Each related object gets a new instance, so references held elsewhere to the previous
        ' ones are no longer shared with this line.
        TARTArtic = New BriteVex.EXT.TARTArticExt
        TORDAlternativeCollObs = New TYPES.TORDAlternativeCollObsType
        TORDLINDTColl = New TORDLINDTCollExt
        TORDLINHDColl = New TORDLINHDCollExt
        TORDLINHDCollObs = New TORDLINHDCollObsExt
        TORDPACKACollObs = New TORDPACKACollObsExt
        TORDFreeStockInfoCollObs = New TYPES.TORDStockInfoCollObsType
        TPRPPrpgrCollObs = New NorvaTo.EXT.TPRPPrpgrCollObsExt
        TPRPPrpvaCollObs = New NorvaTo.EXT.TPRPPrpvaCollObsExt
        ' Resetting VATPerc to 0 also re-announces the totals, which then equal the amounts
        ' without VAT.
        VATPerc = Nothing
        PurchaseOrderId = 0
        PurchaseOrderLine = 0
    End Sub
End Class
End Namespace
