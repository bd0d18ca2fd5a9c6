' Extends the order record TORDORDERBase with extra state and derived values that an order screen
' binds to, and raises a change notification for every property it sets. Several read-only
' properties are computed from inherited fields: fldTBL_ORDSTATE drives OrderOpen, CanBeDeleted,
' CanNotBeDeleted and OrderStatus, and fldFlagSet1 packs five boolean flags into single bits.
' OrderType drives a resource text and a brush. Setters of these sources also raise the
' notifications of what is derived from them, so a new derived property must be added there. Four
' pairs of Fill methods copy the persisted base fields to and from a plain struct, a V1 struct and
' two late-bound Thrift objects, while the pv fields stay on this object.
Imports NorvaTo.EXT
Imports BrinoDex.ENUMS
Imports BrinoDex.BASE
Imports BrinoDex.STRUCT
Imports System.Windows.Media
Imports BrinoDex.FILTER


Namespace EXT
    ''' <summary>
    ''' Marked serializable, so the private pv fields below are part of the object's serialized
    ''' state along with the inherited ones.
    ''' </summary>
    <Serializable()> _
    Public Class TORDORDERExt
        Inherits TORDORDERBase

        Private pvCreator As String
        Private pvOrderType As Long
        Private pvRequestedDeliveryDate As Date
        Private pvSelectedCustomer As String
        Private pvSelectedDelivery As String
        ''' <summary>
        ''' Order-detail collection held by reference; this class never creates or resets it, and
        ''' only the TORDORDEDColl property replaces it.
        ''' </summary>
        Private pvTORDORDEDColl As TORDORDEDCollExt
        Private pvTotalSalesPrice As Decimal
        ''' <summary>
        ''' Clear assigns a new instance, so after Clear it is set until a caller assigns Nothing
        ''' through the property.
        ''' </summary>
        Private pvTPRPPrpgrCollObs As TPRPPrpgrCollObsExt
        ''' <summary>
        ''' Backing field of UseCustomerAddressAsDeliveryAddress;
        ''' NotUseCustomerAddressAsDeliveryAddress returns its negation.
        ''' </summary>
        Private pvUseCustomerAddressAsDelivryAddress As Boolean
        Private pvIsCyclicOrder As Boolean
        Private pvQuantOrdered As Decimal
        Private pvQuantInvoiced As Decimal
        Private pvQuantInWarehouse As Decimal
        Private pvQuantOpen As Decimal
        ''' <summary>
        ''' Kept apart from the inherited fldOriginalOrderId: none of the Fill methods read or write
        ''' this field or the other pv fields, so they are lost in any struct round trip.
        ''' </summary>
        Private pvOriginalOrderId As Long
        Private pvOriginalOrderLine As Integer
        Private pvOrderLine As Integer


        ''' <summary>
        ''' Stored as a plain integer and turned into text only by OrderLineStatus through
        ''' TORDOrdlineStateEnum.
        ''' </summary>
        Private pvOrderLineState As Integer
        Private pvIsCallOrder As Boolean


        ''' <summary>
        ''' All pv fields start at their type defaults (Nothing, 0, False); Clear is what sets the
        ''' "-" placeholders and a fresh TPRPPrpgrCollObs.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub


        Public Property Creator As String
            Get
                Return pvCreator
            End Get
            Set(value As String)
                ' Each setter here stores the value first and then raises the change, so a
                ' listener that reads the property back during the event already sees the new
                ' value.
                pvCreator = value
                NotifyPropertyChanged("Creator")
            End Set
        End Property


        Public Property TotalSalesPrice() As Decimal
            Get
                Return pvTotalSalesPrice
            End Get
            Set(value As Decimal)
                pvTotalSalesPrice = value
                NotifyPropertyChanged("TotalSalesPrice")
            End Set
        End Property


        Public Property SelectedCustomer As String
            Get
                Return pvSelectedCustomer
            End Get
            Set(value As String)
                pvSelectedCustomer = value
                NotifyPropertyChanged("SelectedCustomer")
            End Set
        End Property

        Public Property SelectedDelivery As String
            Get
                Return pvSelectedDelivery
            End Get
            Set(value As String)
                pvSelectedDelivery = value
                NotifyPropertyChanged("SelectedDelivery")
            End Set
        End Property

        Public Property IsCyclicOrder As Boolean
            Get
                Return pvIsCyclicOrder
            End Get
            Set(value As Boolean)
                pvIsCyclicOrder = value
                NotifyPropertyChanged("IsCyclicOrder")
            End Set
        End Property

        Public ReadOnly Property OrderOpen As Boolean
            Get
                ' True only for state 0; any other value, including a negative one, reads as not
                ' open. CanBeDeleted uses the same test, so the two always agree.
                If fldTBL_ORDSTATE = 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Property OrderType As Long
            Get
                Return pvOrderType
            End Get
            Set(value As Long)
                pvOrderType = value
                NotifyPropertyChanged("OrderType")
                ' The two derived properties have no setters, so their bindings refresh only
                ' because of these extra notifications; a new property computed from OrderType
                ' needs one here too.
                NotifyPropertyChanged("OrderTypeDescription")
                NotifyPropertyChanged("OrderTypeBackground")
            End Set
        End Property

        Public ReadOnly Property OrderTypeDescription As String
            Get
                Dim lvResult As String = ""
                ' Maps an order type code to a localized resource text. Codes not listed, for
                ' example 5, match no case and return the empty string, the same as code 0.
                Select Case OrderType
                    Case 0
                        lvResult = ""
                    Case 1
                        lvResult = My.Resources.Offer
                    Case 2
                        lvResult = My.Resources._Order
                    Case 3
                        lvResult = My.Resources.External_Order
                    Case 8
                        lvResult = My.Resources.Direct_Invoice
                    Case 9
                        lvResult = My.Resources.Direct_Credit
                    Case 100
                        lvResult = My.Resources.Third_Party
                End Select
                Return lvResult
            End Get
        End Property

        Public ReadOnly Property OrderTypeBackground() As Windows.Media.Brush
            Get
                ' Starts from White, so unlisted codes such as 5 stay white while 0 is explicitly
                ' DarkGray; 8 and 9 share red.
                Dim lvResult As System.Windows.Media.Brush = Brushes.White
                Select Case OrderType
                    Case 0
                        lvResult = Brushes.DarkGray
                    Case 1
                        lvResult = Brushes.Orange
                    Case 2
                        lvResult = Brushes.LimeGreen
                    Case 3
                        lvResult = Brushes.BlueViolet
                    Case 8, 9
                        lvResult = Brushes.Red
                    Case 100
                        lvResult = Brushes.BlanchedAlmond
                End Select
                Return lvResult
            End Get
        End Property

        Public Property TPRPPrpgrCollObs As TPRPPrpgrCollObsExt
            Get
                Return pvTPRPPrpgrCollObs
            End Get
            Set(value As TPRPPrpgrCollObsExt)
                pvTPRPPrpgrCollObs = value
                NotifyPropertyChanged("TPRPPrpgrCollObs")
            End Set
        End Property

        Public Property UseCustomerAddressAsDeliveryAddress As Boolean
            Get
                Return pvUseCustomerAddressAsDelivryAddress
            End Get
            Set(value As Boolean)

                pvUseCustomerAddressAsDelivryAddress = value
                NotifyPropertyChanged("UseCustomerAddressAsDeliveryAddress")
                ' NotUseCustomerAddressAsDeliveryAddress is computed from this property, so it has
                ' to be raised here or bindings on it keep showing the old value.
                NotifyPropertyChanged("NotUseCustomerAddressAsDeliveryAddress")
            End Set
        End Property

        ''' <summary>
        ''' The five flag properties below share fldFlagSet1, each owning one bit: 1 stock, 2
        ''' published, 4 prepayment, 8 special purchase handling, 16 supplier-based price
        ''' calculation. For example 13 = 1 + 4 + 8 reads as stock, prepayment and special purchase,
        ''' with published and supplier pricing False.
        ''' </summary>
        Public Property IsStockOrder As Boolean
            Get
                ' Masks out bit 1 only, so other bits never affect the result: 13 And 1 gives 1,
                ' 12 And 1 gives 0.
                Return (fldFlagSet1 And 1) > 0
            End Get

            Set(value As Boolean)

                If value Then
                    ' Or sets the bit without touching the others: 12 becomes 13, and 13 stays 13,
                    ' so setting True twice changes nothing.
                    fldFlagSet1 = fldFlagSet1 Or 1
                Else
                    ' Clearing one flag leaves every other bit as it is. For example, 13 (stock,
                    ' prepayment, special purchase) gives 12.
                    fldFlagSet1 = fldFlagSet1 And Not 1
                End If

                ' Only this notification is raised; the other bits of fldFlagSet1 keep their
                ' values, so the other flag properties still read the same.
                NotifyPropertyChanged("IsStockOrder")
            End Set
        End Property

        Public Property IsSpecialPurchaseHandling As Boolean
            Get
                ' Bit 8; with 13 the mask gives 8, so True.
                Return (fldFlagSet1 And 8) > 0
            End Get

            Set(value As Boolean)
                If value Then
                    fldFlagSet1 = fldFlagSet1 Or 8
                Else
                    fldFlagSet1 = fldFlagSet1 And Not 8
                End If

                NotifyPropertyChanged("IsSpecialPurchaseHandling")
            End Set
        End Property

        Public Property PriceCalcBasedOnSupplier As Boolean
            Get
                ' Bit 16; with 13 the mask gives 0, so False.
                Return (fldFlagSet1 And 16) > 0
            End Get

            Set(value As Boolean)
                If value Then
                    fldFlagSet1 = fldFlagSet1 Or 16
                Else
                    fldFlagSet1 = fldFlagSet1 And Not 16
                End If

                NotifyPropertyChanged("PriceCalcBasedOnSupplier")
            End Set
        End Property

        Public Property IsPublished As Boolean
            Get
                Return (fldFlagSet1 And 2) > 0
            End Get

            Set(value As Boolean)
                If value Then
                    ' Setting published on 13 gives 15; clearing it again gives 13.
                    fldFlagSet1 = fldFlagSet1 Or 2
                Else
                    fldFlagSet1 = fldFlagSet1 And Not 2
                End If
                NotifyPropertyChanged("IsPublished")
            End Set
        End Property

        Public Property IsPrePayment As Boolean
            Get
                ' Bit 4; with 13 the mask gives 4, so True.
                Return (fldFlagSet1 And 4) > 0
            End Get

            Set(value As Boolean)
                If value Then
                    fldFlagSet1 = fldFlagSet1 Or 4
                Else
                    fldFlagSet1 = fldFlagSet1 And Not 4
                End If
                NotifyPropertyChanged("IsPrePayment")
            End Set
        End Property

        Public Property IsCallOrder As Boolean
            Get
                ' A plain stored flag, not a bit of fldFlagSet1, so no Fill method carries it;
                ' Clear resets it to False.
                Return pvIsCallOrder
            End Get
            Set(value As Boolean)
                pvIsCallOrder = value
                NotifyPropertyChanged("IsCallOrder")
            End Set
        End Property

        Public ReadOnly Property NotUseCustomerAddressAsDeliveryAddress As Boolean
            Get
                Return Not UseCustomerAddressAsDeliveryAddress
            End Get
        End Property

        Public Property TORDORDEDColl As TORDORDEDCollExt
            Get
                Return pvTORDORDEDColl
            End Get
            Set(value As TORDORDEDCollExt)
                pvTORDORDEDColl = value
                NotifyPropertyChanged("TORDORDEDColl")
            End Set
        End Property

        Public Property RequestedDeliveryDate As Date
            Get
                ' Held only on this object: the Fill methods do not copy it and Clear leaves it
                ' unchanged.
                Return pvRequestedDeliveryDate
            End Get
            Set(value As Date)
                pvRequestedDeliveryDate = value
                NotifyPropertyChanged("RequestedDeliveryDate")
            End Set
        End Property

        Public ReadOnly Property OrderStatus As String
            Get
                ' Casts the raw state to TORDOrderStateEnum and asks EnumHelper for that member's
                ' description; the cast itself accepts any Long, including values the enum does
                ' not define.
                Return EnumHelper.GetEnumDescription(CType(fldTBL_ORDSTATE, TORDOrderStateEnum))
            End Get
        End Property

        Public Property QuantOrdered As Decimal
            Get
                ' The quantity properties are plain stored values set from outside; nothing here
                ' derives QuantOpen from the others, and Clear leaves all of them unchanged.
                Return pvQuantOrdered
            End Get
            Set(value As Decimal)
                pvQuantOrdered = value
                NotifyPropertyChanged("QuantOrdered")
            End Set
        End Property

        Public Property QuantInWarehouse As Decimal
            Get
                Return pvQuantInWarehouse
            End Get
            Set(value As Decimal)
                pvQuantInWarehouse = value
                NotifyPropertyChanged("QuantInWarehouse")
            End Set
        End Property

        Public Property QuantOpen As Decimal
            Get
                Return pvQuantOpen
            End Get
            Set(value As Decimal)
                pvQuantOpen = value
                NotifyPropertyChanged("QuantOpen")
            End Set
        End Property

        Public Property OrderLine As Integer
            Get
                Return pvOrderLine
            End Get
            Set(value As Integer)
                pvOrderLine = value
                NotifyPropertyChanged("OrderLine")
            End Set
        End Property

        Public Property OriginalOrderId As Long
            Get
                Return pvOriginalOrderId
            End Get
            Set(value As Long)
                pvOriginalOrderId = value
                NotifyPropertyChanged("OriginalOrderId")
            End Set
        End Property

        Public Property OriginalOrderLine As Integer
            Get
                Return pvOriginalOrderLine
            End Get
            Set(value As Integer)
                pvOriginalOrderLine = value
                NotifyPropertyChanged("OriginalOrderLine")
            End Set
        End Property

        Public Property OrderLineState As Integer
            Get
                Return pvOrderLineState
            End Get
            Set(value As Integer)
                pvOrderLineState = value
                NotifyPropertyChanged("OrderLineState")
                ' OrderLineStatus is derived from this value, so it is raised here to refresh its
                ' bindings.
                NotifyPropertyChanged("OrderLineStatus")
            End Set
        End Property

        Public ReadOnly Property OrderLineStatus As String
            Get
                Return EnumHelper.GetEnumDescription(CType(OrderLineState, TORDOrdlineStateEnum))
            End Get
        End Property

        Public ReadOnly Property CanBeDeleted As Boolean
            Get
                ' Deletable only while the order state is 0, the same condition as OrderOpen; any
                ' other state, for example 1, returns False.
                Select Case fldTBL_ORDSTATE
                    Case 0
                        Return True
                    Case Else
                        Return False
                End Select
            End Get
        End Property


        Public ReadOnly Property CanNotBeDeleted As Boolean
            Get
                ' Has no field of its own and changes only when fldTBL_ORDSTATE is set, which
                ' raises this name along with CanBeDeleted.
                Return Not CanBeDeleted
            End Get
        End Property

        ''' <summary>
        ''' Overrides the inherited state so that each change also raises every property computed
        ''' from it. A new property that reads fldTBL_ORDSTATE has to be added to this list or its
        ''' bindings go stale.
        ''' </summary>
        Public Overrides Property fldTBL_ORDSTATE As Long
            Set(value As Long)
                ' Base storage is written before notifying, so the dependent getters read the new
                ' state.
                MyBase.fldTBL_ORDSTATE = value
                NotifyPropertyChanged("fldTBL_ORDSTATE")
                NotifyPropertyChanged("OrderStatus")
                NotifyPropertyChanged("CanBeDeleted")
                NotifyPropertyChanged("CanNotBeDeleted")
                NotifyPropertyChanged("OrderOpen")

            End Set
            Get
                Return MyBase.fldTBL_ORDSTATE
            End Get
        End Property

        Public Overrides Property fldOrderId As Long
            Set(value As Long)
                MyBase.fldOrderId = value
                NotifyPropertyChanged("fldOrderId")
                ' Also raises IsStockOrder, so views bound to it re-read the flag whenever the id
                ' is assigned, for example by the Fill methods.
                NotifyPropertyChanged("IsStockOrder")
            End Set
            Get
                Return MyBase.fldOrderId
            End Get
        End Property

        ''' <summary>
        ''' Copies the persisted base fields into a new TORDORDERStruct. The struct's fldDummy87 is
        ''' filled from this object's fldDummy57, fldTag2 is not among the copied values, and none
        ''' of the pv fields travel.
        ''' </summary>
        Public Function FillStruct() As BrinoDex.STRUCT.TORDORDERStruct
            Return New BrinoDex.STRUCT.TORDORDERStruct With {.fldCategoryId = Me.fldCategoryId,
                                                        .fldOrderId = Me.fldOrderId,
                                                        .fldOriginalOrderId = Me.fldOriginalOrderId,
                                                        .fldUniqueId = Me.fldUniqueId,
                                                        .fldTag = Me.fldTag,
                                                        .fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE,
                                                        .fldCreatedDt = Me.fldCreatedDt,
                                                        .fldCustRELPointerTable = Me.fldCustRELPointerTable,
                                                        .fldCustRELPointerCd = Me.fldCustRELPointerCd,
                                                        .fldCustRELPointerId = Me.fldCustRELPointerId,
                                                        .fldDelvRELPointerTable = Me.fldDelvRELPointerTable,
                                                        .fldDelvRELPointerCd = Me.fldDelvRELPointerCd,
                                                        .fldDelvRELPointerId = Me.fldDelvRELPointerId,
                                                        .fldSupplRELPointerTable = Me.fldSupplRELPointerTable,
                                                        .fldSupplRELPointerCd = Me.fldSupplRELPointerCd,
                                                        .fldSupplRELPointerId = Me.fldSupplRELPointerId,
                                                        .fldCurrencyCd = Me.fldCurrencyCd,
                                                        .fldRemark = Me.fldRemark,
                                                        .fldExternalOrderId = Me.fldExternalOrderId,
                                                        .fldFlagSet1 = Me.fldFlagSet1,
                                                        .fldDummy87 = Me.fldDummy57}
        End Function

        Public Sub FillType(pTORDORDERStruct As BrinoDex.STRUCT.TORDORDERStruct)

            ' Assignments go through the properties, so the fldTBL_ORDSTATE and fldOrderId
            ' overrides raise their extra notifications during the copy.
            fldCategoryId = pTORDORDERStruct.fldCategoryId
            fldOrderId = pTORDORDERStruct.fldOrderId
            fldOriginalOrderId = pTORDORDERStruct.fldOriginalOrderId
            fldUniqueId = pTORDORDERStruct.fldUniqueId
            fldTag = pTORDORDERStruct.fldTag
            fldTBL_ORDSTATE = pTORDORDERStruct.fldTBL_ORDSTATE
            fldCreatedDt = pTORDORDERStruct.fldCreatedDt
            fldCustRELPointerTable = pTORDORDERStruct.fldCustRELPointerTable
            fldCustRELPointerCd = pTORDORDERStruct.fldCustRELPointerCd
            fldCustRELPointerId = pTORDORDERStruct.fldCustRELPointerId
            fldDelvRELPointerTable = pTORDORDERStruct.fldDelvRELPointerTable
            fldDelvRELPointerCd = pTORDORDERStruct.fldDelvRELPointerCd
            fldDelvRELPointerId = pTORDORDERStruct.fldDelvRELPointerId
            fldSupplRELPointerTable = pTORDORDERStruct.fldSupplRELPointerTable
            fldSupplRELPointerCd = pTORDORDERStruct.fldSupplRELPointerCd
            fldSupplRELPointerId = pTORDORDERStruct.fldSupplRELPointerId
            fldCurrencyCd = pTORDORDERStruct.fldCurrencyCd
            fldRemark = pTORDORDERStruct.fldRemark
            fldExternalOrderId = pTORDORDERStruct.fldExternalOrderId
            fldFlagSet1 = pTORDORDERStruct.fldFlagSet1
            ' fldTag2 is not read from the struct but reset to empty, so a value held before the
            ' call is dropped; FillType_V1 is the variant that copies it.
            fldTag2 = String.Empty
            ' The counterpart of FillStruct: the struct's fldDummy87 goes back into fldDummy57.
            fldDummy57 = pTORDORDERStruct.fldDummy87

        End Sub


        ''' <summary>
        ''' Fills the Thrift struct the caller hands in.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTORDORDERStruct As Object)
            ' The parameter is typed Object, so every member access below is late bound and
            ' resolved at run time. A target without one of these members throws a
            ' MissingMemberException on that line, after the earlier members have already been
            ' written.
            pTORDORDERStruct.fldCategoryId = Me.fldCategoryId
            pTORDORDERStruct.fldOrderId = Me.fldOrderId
            pTORDORDERStruct.fldOriginalOrderId = Me.fldOriginalOrderId
            pTORDORDERStruct.fldUniqueId = Me.fldUniqueId
            pTORDORDERStruct.fldTag = Me.fldTag
            pTORDORDERStruct.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
            ' The Thrift side carries the creation time as an OLE Automation double, counting
            ' whole days plus a fraction of a day, so a time of 18:00 contributes 0.75.
            pTORDORDERStruct.fldCreatedDt = Me.fldCreatedDt.ToOADate
            pTORDORDERStruct.fldCustRELPointerTable = Me.fldCustRELPointerTable
            pTORDORDERStruct.fldCustRELPointerCd = Me.fldCustRELPointerCd
            pTORDORDERStruct.fldCustRELPointerId = Me.fldCustRELPointerId
            pTORDORDERStruct.fldDelvRELPointerTable = Me.fldDelvRELPointerTable
            pTORDORDERStruct.fldDelvRELPointerCd = Me.fldDelvRELPointerCd
            pTORDORDERStruct.fldDelvRELPointerId = Me.fldDelvRELPointerId
            pTORDORDERStruct.fldSupplRELPointerTable = Me.fldSupplRELPointerTable
            pTORDORDERStruct.fldSupplRELPointerCd = Me.fldSupplRELPointerCd
            pTORDORDERStruct.fldSupplRELPointerId = Me.fldSupplRELPointerId
            pTORDORDERStruct.fldCurrencyCd = Me.fldCurrencyCd
            pTORDORDERStruct.fldRemark = Me.fldRemark
            pTORDORDERStruct.fldExternalOrderId = Me.fldExternalOrderId
            pTORDORDERStruct.fldFlagSet1 = Me.fldFlagSet1
            pTORDORDERStruct.fldDummy87 = Me.fldDummy57
        End Sub

        ''' <summary>
        ''' Late-bound reverse of FillStructThrift; like FillType, it clears fldTag2 and maps
        ''' fldDummy87 into fldDummy57.
        ''' </summary>
        Public Sub FillTypeThrift(pTORDORDERStruct As Object)

            fldCategoryId = pTORDORDERStruct.fldCategoryId
            fldOrderId = pTORDORDERStruct.fldOrderId
            fldOriginalOrderId = pTORDORDERStruct.fldOriginalOrderId
            fldUniqueId = pTORDORDERStruct.fldUniqueId
            fldTag = pTORDORDERStruct.fldTag
            fldTBL_ORDSTATE = pTORDORDERStruct.fldTBL_ORDSTATE
            ' Turns the OLE Automation double back into a Date; FromOADate throws an
            ' ArgumentException for values outside the range it accepts.
            fldCreatedDt = Date.FromOADate(pTORDORDERStruct.fldCreatedDt)
            fldCustRELPointerTable = pTORDORDERStruct.fldCustRELPointerTable
            fldCustRELPointerCd = pTORDORDERStruct.fldCustRELPointerCd
            fldCustRELPointerId = pTORDORDERStruct.fldCustRELPointerId
            fldDelvRELPointerTable = pTORDORDERStruct.fldDelvRELPointerTable
            fldDelvRELPointerCd = pTORDORDERStruct.fldDelvRELPointerCd
            fldDelvRELPointerId = pTORDORDERStruct.fldDelvRELPointerId
            fldSupplRELPointerTable = pTORDORDERStruct.fldSupplRELPointerTable
            fldSupplRELPointerCd = pTORDORDERStruct.fldSupplRELPointerCd
            fldSupplRELPointerId = pTORDORDERStruct.fldSupplRELPointerId
            fldCurrencyCd = pTORDORDERStruct.fldCurrencyCd
            fldRemark = pTORDORDERStruct.fldRemark
            fldExternalOrderId = pTORDORDERStruct.fldExternalOrderId
            fldFlagSet1 = pTORDORDERStruct.fldFlagSet1
            fldTag2 = String.Empty
            fldDummy57 = pTORDORDERStruct.fldDummy87

        End Sub


        ''' <summary>
        ''' V1 shape: the same fields as FillStruct plus fldTag2, and fldDummy57 keeps its own name
        ''' on both sides.
        ''' </summary>
        Public Function FillStruct_V1() As BrinoDex.STRUCT.TORDORDERStruct_V1
            Return New BrinoDex.STRUCT.TORDORDERStruct_V1 With {.fldCategoryId = Me.fldCategoryId,
                                                        .fldOrderId = Me.fldOrderId,
                                                        .fldOriginalOrderId = Me.fldOriginalOrderId,
                                                        .fldUniqueId = Me.fldUniqueId,
                                                        .fldTag = Me.fldTag,
                                                        .fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE,
                                                        .fldCreatedDt = Me.fldCreatedDt,
                                                        .fldCustRELPointerTable = Me.fldCustRELPointerTable,
                                                        .fldCustRELPointerCd = Me.fldCustRELPointerCd,
                                                        .fldCustRELPointerId = Me.fldCustRELPointerId,
                                                        .fldDelvRELPointerTable = Me.fldDelvRELPointerTable,
                                                        .fldDelvRELPointerCd = Me.fldDelvRELPointerCd,
                                                        .fldDelvRELPointerId = Me.fldDelvRELPointerId,
                                                        .fldSupplRELPointerTable = Me.fldSupplRELPointerTable,
                                                        .fldSupplRELPointerCd = Me.fldSupplRELPointerCd,
                                                        .fldSupplRELPointerId = Me.fldSupplRELPointerId,
                                                        .fldCurrencyCd = Me.fldCurrencyCd,
                                                        .fldRemark = Me.fldRemark,
                                                        .fldExternalOrderId = Me.fldExternalOrderId,
                                                        .fldFlagSet1 = Me.fldFlagSet1,
                                                        .fldTag2 = Me.fldTag2,
                                                        .fldDummy57 = Me.fldDummy57}
        End Function

        Public Sub FillType_V1(pTORDORDERStruct As BrinoDex.STRUCT.TORDORDERStruct_V1)

            ' Reverse of FillStruct_V1 including fldTag2, so a V1 round trip restores every base
            ' field that FillStruct_V1 writes.
            fldCategoryId = pTORDORDERStruct.fldCategoryId
            fldOrderId = pTORDORDERStruct.fldOrderId
            fldOriginalOrderId = pTORDORDERStruct.fldOriginalOrderId
            fldUniqueId = pTORDORDERStruct.fldUniqueId
            fldTag = pTORDORDERStruct.fldTag
            fldTBL_ORDSTATE = pTORDORDERStruct.fldTBL_ORDSTATE
            fldCreatedDt = pTORDORDERStruct.fldCreatedDt
            fldCustRELPointerTable = pTORDORDERStruct.fldCustRELPointerTable
            fldCustRELPointerCd = pTORDORDERStruct.fldCustRELPointerCd
            fldCustRELPointerId = pTORDORDERStruct.fldCustRELPointerId
            fldDelvRELPointerTable = pTORDORDERStruct.fldDelvRELPointerTable
            fldDelvRELPointerCd = pTORDORDERStruct.fldDelvRELPointerCd
            fldDelvRELPointerId = pTORDORDERStruct.fldDelvRELPointerId
            fldSupplRELPointerTable = pTORDORDERStruct.fldSupplRELPointerTable
            fldSupplRELPointerCd = pTORDORDERStruct.fldSupplRELPointerCd
            fldSupplRELPointerId = pTORDORDERStruct.fldSupplRELPointerId
            fldCurrencyCd = pTORDORDERStruct.fldCurrencyCd
            fldRemark = pTORDORDERStruct.fldRemark
            fldExternalOrderId = pTORDORDERStruct.fldExternalOrderId
            fldFlagSet1 = pTORDORDERStruct.fldFlagSet1
            fldTag2 = pTORDORDERStruct.fldTag2
            fldDummy57 = pTORDORDERStruct.fldDummy57

        End Sub


        Public Sub FillStructThrift_V1(ByRef pTORDORDERStruct As Object)
            ' Late-bound V1 variant. Unlike FillStructThrift, fldCreatedDt is assigned as a Date
            ' with no OLE Automation conversion, so the target member must accept a Date.
            pTORDORDERStruct.fldCategoryId = Me.fldCategoryId
            pTORDORDERStruct.fldOrderId = Me.fldOrderId
            pTORDORDERStruct.fldOriginalOrderId = Me.fldOriginalOrderId
            pTORDORDERStruct.fldUniqueId = Me.fldUniqueId
            pTORDORDERStruct.fldTag = Me.fldTag
            pTORDORDERStruct.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
            pTORDORDERStruct.fldCreatedDt = Me.fldCreatedDt
            pTORDORDERStruct.fldCustRELPointerTable = Me.fldCustRELPointerTable
            pTORDORDERStruct.fldCustRELPointerCd = Me.fldCustRELPointerCd
            pTORDORDERStruct.fldCustRELPointerId = Me.fldCustRELPointerId
            pTORDORDERStruct.fldDelvRELPointerTable = Me.fldDelvRELPointerTable
            pTORDORDERStruct.fldDelvRELPointerCd = Me.fldDelvRELPointerCd
            pTORDORDERStruct.fldDelvRELPointerId = Me.fldDelvRELPointerId
            pTORDORDERStruct.fldSupplRELPointerTable = Me.fldSupplRELPointerTable
            pTORDORDERStruct.fldSupplRELPointerCd = Me.fldSupplRELPointerCd
            pTORDORDERStruct.fldSupplRELPointerId = Me.fldSupplRELPointerId
            pTORDORDERStruct.fldCurrencyCd = Me.fldCurrencyCd
            pTORDORDERStruct.fldRemark = Me.fldRemark
            pTORDORDERStruct.fldExternalOrderId = Me.fldExternalOrderId
            pTORDORDERStruct.fldFlagSet1 = Me.fldFlagSet1
            pTORDORDERStruct.fldTag2 = Me.fldTag2
            pTORDORDERStruct.fldDummy57 = Me.fldDummy57
        End Sub


        Public Sub FillTypeThrift_V1(pTORDORDERStruct As Object)

            fldCategoryId = pTORDORDERStruct.fldCategoryId
            fldOrderId = pTORDORDERStruct.fldOrderId
            fldOriginalOrderId = pTORDORDERStruct.fldOriginalOrderId
            fldUniqueId = pTORDORDERStruct.fldUniqueId
            fldTag = pTORDORDERStruct.fldTag
            fldTBL_ORDSTATE = pTORDORDERStruct.fldTBL_ORDSTATE
            ' Read without FromOADate, so the source member must already hold a value that
            ' converts to Date.
            fldCreatedDt = pTORDORDERStruct.fldCreatedDt
            fldCustRELPointerTable = pTORDORDERStruct.fldCustRELPointerTable
            fldCustRELPointerCd = pTORDORDERStruct.fldCustRELPointerCd
            fldCustRELPointerId = pTORDORDERStruct.fldCustRELPointerId
            fldDelvRELPointerTable = pTORDORDERStruct.fldDelvRELPointerTable
            fldDelvRELPointerCd = pTORDORDERStruct.fldDelvRELPointerCd
            fldDelvRELPointerId = pTORDORDERStruct.fldDelvRELPointerId
            fldSupplRELPointerTable = pTORDORDERStruct.fldSupplRELPointerTable
            fldSupplRELPointerCd = pTORDORDERStruct.fldSupplRELPointerCd
            fldSupplRELPointerId = pTORDORDERStruct.fldSupplRELPointerId
            fldCurrencyCd = pTORDORDERStruct.fldCurrencyCd
            fldRemark = pTORDORDERStruct.fldRemark
            fldExternalOrderId = pTORDORDERStruct.fldExternalOrderId
            fldFlagSet1 = pTORDORDERStruct.fldFlagSet1
            fldTag2 = pTORDORDERStruct.fldTag2
            fldDummy57 = pTORDORDERStruct.fldDummy57

        End Sub

        Public Overrides Sub Clear()
            ' Resets the base record first, then the extension state through the properties, so
            ' each reset raises its change notification. Customer and delivery show "-" rather
            ' than an empty string.
            MyBase.Clear()
            SelectedCustomer = "-"
            SelectedDelivery = "-"
            UseCustomerAddressAsDeliveryAddress = False
            Creator = String.Empty
            TotalSalesPrice = 0

            ' A new instance replaces the collection rather than emptying it in place, so code
            ' still holding the old reference keeps whatever it contained.
            TPRPPrpgrCollObs = New TPRPPrpgrCollObsExt
            ' Only the members set here are reset; OrderType, TORDORDEDColl,
            ' RequestedDeliveryDate, the quantities, OrderLine and the original-order values keep
            ' what they held.
            OrderLineState = 0
            IsCyclicOrder = False
            IsCallOrder = False
        End Sub

    End Class

End Namespace
