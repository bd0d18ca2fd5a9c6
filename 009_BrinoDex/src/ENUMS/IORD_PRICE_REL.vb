' Defines the coded values used on orders and order lines: order types, header states, line
' states, several bit-flag sets, filter bits, description-source codes, intercompany transport,
' numbering modes and a log type. Most members carry an ma_Description attribute with an
' underscore-joined key, while some carry System.ComponentModel's Description with plain spaced
' text. Code that turns a value into display text therefore has to read both attribute kinds. The
' flag-style enums use distinct powers of two, so one stored number can hold several options at
' once.
Imports System.ComponentModel
Imports WellaVan.ENUMS

Namespace ENUMS

    ''' <summary>
    ''' Backed by Short so each code fits a 16-bit field. The numbering has gaps (5–7, 10–19,
    ''' 21–99), so casting an arbitrary stored number with CType can yield a value with no named
    ''' member; [Enum].IsDefined tells the two apart.
    ''' </summary>
    Public Enum TORDORDERTypeEnum As Short

        '   A7 format                   XML             Order screen
        '	1	                        Offer
        '   2                           Order	        Order
        '   3                           External offer	[not yet]
        '   4                           Internal order
        '   8                           Direct To		S1 to invoice
        '   9                           Direct To		S1 to cre. note
        '   20                          Purchase order	ARR5
        <ma_Description("Undefined")>
        Undefined = 0
        <ma_Description("Offer")>
        Offer = 1
        <ma_Description("_Order")>
        Order = 2
        <ma_Description("External_Offer")>
        ExternalOffer = 3
        <ma_Description("Internal_Order")>
        Internalorder = 4
        <ma_Description("Direct_To_Invoice")>
        DirectToInvoice = 8
        <ma_Description("Direct_To_Credit")>
        DirectToCredit = 9
        <ma_Description("Purchase_Order")>
        PurchaseOrder = 20
        <ma_Description("ThirdParty1")>
        ThirdParty1 = 100

    End Enum

    ''' <summary>
    ''' Short-backed header state; 5 and 13–20 are unused. The values 70 and 71 equal the same-named
    ''' members of TORDOrdlineStateEnum, but they are separate types, so comparing a header state
    ''' with a line state needs an explicit conversion.
    ''' </summary>
    Public Enum TORDOrderStateEnum As Short

        <ma_Description("New_order")>
        OrderStateNew = 0
        <ma_Description("Internal_handled_1")>
        OrderStateInternalHandled1 = 1
        <ma_Description("Internal_handled_2")>
        OrderStateInternalHandled2 = 2
        <ma_Description("Internal_handled_3")>
        OrderStateInternalHandled3 = 3
        <ma_Description("Internal_to_ERP")>
        OrderStateInternalToERP = 4
        <ma_Description("Canceled")>
        OrderStateCancelled = 6
        <ma_Description("Complete_Delivered")>
        OrderStateCompleted = 7
        <ma_Description("Invoiced")>
        OrderStateInvoiced = 8
        <ma_Description("Finished")>
        OrderStateFinished = 9
        <ma_Description("Comment")>
        OrderStateIsComment = 10
        <ma_Description("Is_Task")>
        OrderStateIsTask = 11
        ''' <summary>
        ''' This member and the next use System.ComponentModel's Description rather than
        ''' ma_Description, and their text has spaces instead of underscores. A lookup that reads
        ''' only one attribute type may return nothing for them.
        ''' </summary>
        <Description("Is Production")>
        OrderStateIsProduction = 12
        <Description("Waiting For Payment")>
        OrderStateWaitinForPayment = 21
        <ma_Description("Is_Active_Periodic_Invoice")>
        OrderStateIsActivePeriodicInvoice = 70
        <ma_Description("Is_Ended_Periodic_Invoice")>
        OrderStateIsEndedPeriodicInvoice = 71
        <ma_Description("Startup_90")>
        OrderStateStartUp = 90

    End Enum

    ''' <summary>
    ''' Int64-backed line state. ProductOnOrderLineNothing is -1, not 0, so a field that was never
    ''' set reads as 0, a value with no named member here, which keeps it distinct from an explicit
    ''' "nothing".
    ''' </summary>
    Public Enum TORDOrdlineStateEnum As Int64
        <ma_Description("_Nothing")>
        ProductOnOrderLineNothing = -1
        <ma_Description("Transferred_to_WMS")>
        ProductOnOrderLineTransferredToWMS = 1
        <ma_Description("Moved_to_other_line")>
        ProductOnOrderLineMovedToOtherOrderLine = 2
        <ma_Description("Created_on_new_line")>
        ProductAutomaticallyCreatedOnNewOrderLine = 3
        <ma_Description("Reserved_in_warehouse")>
        ProductOnOrderLineReservedInWMS = 4
        <ma_Description("Not_found_in_warehouse")>
        ProductOnOrderLineNotFoundInWMS = 5
        <ma_Description("Picked_in_warehouse")>
        ProductOnOrderLinePickedFromWMS = 6
        <ma_Description("Manual_Added_To_Picked")>
        ProductOnOrderLineManualAddedToPick = 8
        <ma_Description("Keep_order_to_supplier")>
        ProductOnOrderLineOrderKeep = 9
        <ma_Description("Ordered_at_supplier")>
        ProductOnOrderLineOrderAtSupplier = 10
        <ma_Description("Work_in_process")>
        ProductOnOrderLineBookedInWms = 11
        <ma_Description("Shipped")>
        ProductOnOrderLineShipped = 14
        <ma_Description("Invoiced")>
        ProductOnOrderLineInvoiced = 15
        <ma_Description("Comment")>
        ProductOnOrderLineIsComment = 16
        <ma_Description("Surcharge")>
        ProductOnOrderLineIsSurCharge = 17
        ''' <summary>
        ''' Task, production, service and external-service states each come as three consecutive
        ''' values: base, created, finished. For example, production is 25, 26 and 27, and external
        ''' service is 130, 131 and 132.
        ''' </summary>
        <ma_Description("Item_is_Task")>
        ProductOnOrderLineIsTask = 20
        <ma_Description("Item_is_created_Task")>
        ProductOnOrderLineIsCreatedTask = 21
        <ma_Description("Item_is_finished_Task")>
        ProductOnOrderLineIsFinishedTask = 22
        <Description("Item is Production")>
        ProductOnOrderLineIsProduction = 25
        <Description("Production Created")>
        ProductOnOrderLineIsCreatedProduction = 26
        <Description("Production Finished")>
        ProductOnOrderLineIsFinishedProduction = 27
        ''' <summary>
        ''' Cancellation states fill the 30–39 band, with 36–38 unused.
        ''' </summary>
        <ma_Description("To_Cancel")>
        ProductOnOrderLineToCancel = 30
        <ma_Description("Cancelled")>
        ProductOnOrderLineCancelled = 31
        <ma_Description("Cancelled_from_Reservation")>
        ProductOnOrderLineCancelledFromReservation = 32
        <ma_Description("Cancelled_from_Purchase")>
        ProductOnOrderLineCancelledFromPurchase = 33
        <ma_Description("Cancelled_at_incoming_goods")>
        ProductOnOrderLineCancelledFromIncomingGoods = 34
        <ma_Description("Cancelled_at_colli")>
        ProductOnOrderLineCancelledAtColli = 35
        <ma_Description("Cancelled_at_Shipment")>
        ProductOnOrderLineCancelledAtShipment = 39
        <ma_Description("Product_not_deliverable")>
        ProductNotDeliverable = 40
        <ma_Description("Product_not_deliverable_and_re")>
        ProductNotDeliverableReported = 41
        <ma_Description("Keep_Or_Cancel_Request")>
        KeepOrCancelRequest = 42
        <ma_Description("Keep_Or_Cancel_Request_Sent")>
        KeepOrCancelRequestSent = 43
        <ma_Description("Orderline_handled_by_external_")>
        ProductOnOrderLineHandledByExternalERP = 50
        <ma_Description("Orderline_is_intercompany")>
        ProductOnOrderLineIsIntercompanyOrder = 60
        ''' <summary>
        ''' Same names and numbers as the periodic-invoice states in TORDOrderStateEnum (70 and 71),
        ''' but declared in this type, so values from the two enums are not interchangeable without
        ''' conversion.
        ''' </summary>
        <Description("Is Active Periodic Invoice")>
        OrderStateIsActivePeriodicInvoice = 70
        <Description("Is Ended Periodic Invoice")>
        OrderStateIsEndedPeriodicInvoice = 71
        ''' <summary>
        ''' The trailing numbers in these three names (10, 11, 6) do not match their values (90, 91,
        ''' 96), so map stored data by value.
        ''' </summary>
        <ma_Description("No_assignment_due_to_startup_S")>
        ProductOnOrderLineNotAssignedDueToStartup10 = 90
        <ma_Description("No_assignment_due_to_startup_S0")>
        ProductOnOrderLineNotAssignedDueToStartup11 = 91
        <ma_Description("No_assignment_due_to_startup_S1")>
        ProductOnOrderLineNotAssignedDueToStartup6 = 96
        <Description("Is service")>
        ProductOnOrderLineIsService = 120
        <Description("Item is created Service")>
        ProductOnOrderLineIsCreatedService = 121
        <Description("Item is finished Service")>
        ProductOnOrderLineIsFinishedService = 122
        <Description("Is external service")>
        ProductOnOrderLineIsExternalService = 130
        <Description("Item is created external service")>
        ProductOnOrderLineIsCreatedExternalService = 131
        <Description("Item is finished external service")>
        ProductOnOrderLineIsFinishedExternalService = 132
    End Enum

    ''' <summary>
    ''' Bit flags in a Short. IsNormal (0) means no bit is set. A stock order that is also a
    ''' prepayment stores 1 Or 4 = 5, and (value And IsPrepayment) &lt;&gt; 0 tests one bit. Without
    ''' a Flags attribute, ToString on 5 gives "5" rather than member names.
    ''' </summary>
    Public Enum TORDORDERFlagset1Enum As Short
        IsNormal = 0
        IsStockOrder = 1
        IsPublished = 2
        IsPrepayment = 4
        IsSpecialPurchaseHandling = 8
        PriceCalcBasedOnSupplier = 16
        HasIncomingImages = 32
    End Enum

    ''' <summary>
    ''' Filter bits in an Int64 that can be combined. Filtering by article and by customer gives 1
    ''' Or 8 = 9. Zero selects no filter member.
    ''' </summary>
    Public Enum TORDORDERFilterEnum As Int64
        FilterByArticle = 1
        FilterByOrderRange = 2
        FilterByPeriod = 4
        FilterByCustomer = 8
    End Enum

    ''' <summary>
    ''' Two independent bits, so both set gives 3.
    ''' </summary>
    Public Enum TORDPBIPRFlagSet1Enum As Integer
        IsInformexOrderByVin = 1
        IsYQServiceOrderByVin = 2
    End Enum

    ''' <summary>
    ''' The Description attribute here sits on the enum type itself, not on its members. Both
    ''' members are separate bits, and 3 means both.
    ''' </summary>
    <Description("Order at other supplier if can't be supplied")>
    Public Enum TORDCUSUPFlagset1Enum As Short
        OrderIfMissing = 1
        UseForPrice = 2
    End Enum

    ''' <summary>
    ''' Three groups of three source codes: local 1–3, translation 4–6, global 7–9. The index within
    ''' a group is (value - 1) Mod 3 + 1; for TranslationDescription2 that is (5 - 1) Mod 3 + 1 = 2.
    ''' Zero has no member.
    ''' </summary>
    Public Enum TORDDescriptionCodeEnum
        <Description("Local article description 1")>
        LocalArticleDescription1 = 1
        <Description("Local article description 2")>
        LocalArticleDescription2 = 2
        <Description("Local article description 3")>
        LocalArticleDescription3 = 3
        <Description("Translation description 1")>
        TranslationDescription1 = 4
        <Description("Translation description 2")>
        TranslationDescription2 = 5
        <Description("Translation description 3")>
        TranslationDescription3 = 6
        <Description("Global article description 1")>
        GlobalArticleDecription1 = 7
        <Description("Global article description 2")>
        GlobalArticleDecription2 = 8
        <Description("Global article description 3")>
        GlobalArticleDecription3 = 9
    End Enum
    ''' <summary>
    ''' Undefined is 0, the default of an unset field of this type.
    ''' </summary>
    Public Enum TORDICTypeEnum
        <Description("Inter company type is not defined")>
        Undefined = 0
        <Description("Post on FTP")>
        FTP = 1
        <Description("Post on local drive map")>
        MAP = 2
    End Enum
    ''' <summary>
    ''' Continuous is 0, so an unset setting reads as continuous numbering.
    ''' </summary>
    Public Enum TORDNumberingEnum
        <Description("Continuous order numbering")>
        Continuous = 0
        <Description("Order range per order category")>
        PerCategory = 1
    End Enum
    ''' <summary>
    ''' Changed is the only member, so 0, the default, has no name.
    ''' </summary>
    Public Enum TORDLogTypeEnum
        Changed = 1
    End Enum

End Namespace
