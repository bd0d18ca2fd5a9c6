' Declares the data shapes used to pass orders around: header, detail-line and image records, plus
' envelopes that bundle an order id and one header with an array of detail lines under a
' WellaVan.STRUCT.TGLBReturnStruct return record. All of these are value types, so assigning one
' copies it, although its array fields still point to the same arrays. The PlanManager In envelope
' differs from its counterpart only in being Serializable and in using a detail type without
' PurchaseValue.
Namespace STRUCT

    Public Structure TExternalOrderHeaderStruct
        Public Property OrderNumber As Long
        ''' <summary>
        ''' DateTime is a value type, so an unassigned OrderDate or PreferredSupplyDate reads as
        ''' DateTime.MinValue, not Nothing, and these records cannot mark a date as absent.
        ''' </summary>
        Public Property OrderDate As DateTime
        Public Property PreferredSupplyDate As DateTime
        Public Property File As String
        Public Property Make As String
        Public Property Model As String
        Public Property Licenseplate As String
        Public Property VIN As String
        Public Property Remark As String
        Public Property Tag As String
        ''' <summary>
        ''' DeliveryDepartment defaults to 0 when not assigned.
        ''' </summary>
        Public Property DeliveryDepartment As Long
        Public Property SearchMethod As String
    End Structure

    ''' <summary>
    ''' Each line repeats OrderNumber and carries its own Position, so it can be tied to its header
    ''' by value rather than by where it sits in an array.
    ''' </summary>
    Public Structure TExternalOrderDetailsStruct
        Public Property ArticleNumber As String
        Public Property Comment As String
        Public Property Description As String
        Public Property OrderNumber As Long
        Public Property OriginalArticleNumber As String
        Public Property Position As Long
        ''' <summary>
        ''' Quantity and both prices are Decimal, so fractional amounts are held exactly, without
        ''' binary floating-point rounding.
        ''' </summary>
        Public Property Quantity As Decimal

        Public Property EndCustomerGrossPrice As Decimal
        Public Property CustomerPurchasePrice As Decimal
    End Structure

    Public Structure TExternalOrderImageStruct
        ''' <summary>
        ''' Copying this structure copies only the array reference, so both copies share one byte
        ''' buffer.
        ''' </summary>
        Public Property Image As Byte()
    End Structure

    Public Structure TOrderHeaderStruct
        Public Property OrderNumber As Long
        Public Property OrderDate As DateTime
        Public Property PreferredSupplyDate As DateTime
        Public Property Supplier As String
        Public Property File As String
        Public Property Make As String
        Public Property Model As String
        Public Property Licenseplate As String
        Public Property VIN As String
        Public Property Orderer As String
        Public Property Comment As String
    End Structure


    Public Structure TOrderDetailsStructIn
        Public Property OrderNumber As Long
        Public Property Position As Long
        Public Property Quantity As Decimal
        Public Property Description As String
        Public Property ArticleNumber As String
        Public Property SaleValue As Decimal
        Public Property Comment As String
    End Structure
    Public Structure TOrderDetailsStruct
        Public Property OrderNumber As Long
        Public Property Position As Long
        Public Property Quantity As Decimal
        Public Property Description As String
        Public Property ArticleNumber As String
        Public Property SaleValue As Decimal
        ''' <summary>
        ''' PurchaseValue is the only field this type has beyond TOrderDetailsStructIn, and it stays
        ''' 0 after copying from the In form unless it is set.
        ''' </summary>
        Public Property PurchaseValue As Decimal
        Public Property Comment As String
    End Structure

    ''' <summary>
    ''' Only this envelope is marked Serializable, and binary serialization of it also needs every
    ''' field type, TGLBReturnStruct included, to be serializable.
    ''' </summary>
    <Serializable>
    Public Structure TORD_PlanManagerOrdersIn                    'custom
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TOrderId As Long
        Public TOrderHeaderStruct As TOrderHeaderStruct
        ''' <summary>
        ''' A new instance holds Nothing here rather than an empty array, so code that loops over
        ''' the lines must check for Nothing first.
        ''' </summary>
        Public TOrderDetailsStructColl() As TOrderDetailsStructIn
    End Structure
    Public Structure TORD_PlanManagerOrders
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TOrderId As Long
        Public TOrderHeaderStruct As TOrderHeaderStruct
        Public TOrderDetailsStructColl() As TOrderDetailsStruct
    End Structure

    Public Structure TORD_LicenseRequestStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public MailAddress As String
    End Structure


    Public Structure TORD_ExternalOrders_V2
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TOrderId As Long
        Public TExternalOrderHeaderStruct As TExternalOrderHeaderStruct_V2
        Public TExternalOrderDetailsStructColl() As TExternalOrderDetailsStruct_V2
        Public TExternalOrderImageStructColl() As TExternalOrderImageStruct_V2
    End Structure
    Public Structure TORD_ExternalOrders
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TOrderId As Long
        Public TExternalOrderHeaderStruct As TExternalOrderHeaderStruct
        Public TExternalOrderDetailsStructColl() As TExternalOrderDetailsStruct
        'ImageColl removed
    End Structure

    Public Structure TORD_ExternalOrdersStruct_V4
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TOrderId As Long
        Public TExternalOrderHeaderStruct As TExternalOrderHeaderStruct_V4
        Public TExternalOrderDetailsStructColl() As TExternalOrderDetailsStruct_V4
        Public TExternalOrderTPRPPRPVAStructColl As NorvaTo.STRUCT.TPRPPRPVAStructColl
        'ImageColl removed
    End Structure
    Public Structure TORD_ExternalOrdersStruct_V3
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TOrderId As Long
        Public TExternalOrderHeaderStruct As TExternalOrderHeaderStruct_V3
        Public TExternalOrderDetailsStructColl() As TExternalOrderDetailsStruct_V3
        Public TExternalOrderTPRPPRPVAStructColl As NorvaTo.STRUCT.TPRPPRPVAStructColl
        Public TExternalOrderImageStructColl() As TExternalOrderImageStruct_V3
    End Structure


    Public Structure TORD_APIOrderStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TORD_APIOrderHeaderStruct As TORD_APIOrderHeaderStruct
        Public TORD_APIOrderDetailStructColl() As TORD_APIOrderDetailStruct
    End Structure
    Public Structure TORD_APIOrderCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        ''' <summary>
        ''' Every element carries its own TGLBReturn, so a batch has one return record for the whole
        ''' call and one for each order.
        ''' </summary>
        Public TORD_APIOrderStructColl() As TORD_APIOrderStruct
    End Structure


End Namespace

Namespace ENUMS

    ''' <summary>
    ''' Backed by Short with values starting at 1, so a default-initialised variable of this type
    ''' holds 0, which matches neither label type.
    ''' </summary>
    Public Enum TORDZebraLabelTypeEnum As Short
        AssignementLabel = 1
        StockLabel = 2
    End Enum

End Namespace
