' Holds external order data as plain value-type records in three parallel sets suffixed V2, V3 and
' V4: a header, a detail line and, for V2 and V3, an image holder. None of them has methods,
' constructors or checks, so each member keeps its type's default (0 for Long and Decimal, False
' for Boolean, Date.MinValue for Date, Nothing for String, arrays and the collection field) until
' a caller sets it. Header and detail share only OrderNumber, typed Long in both. Assigning a
' structure copies its members, but reference members such as Byte() arrays and the collection
' field stay shared between copies.
Namespace STRUCT
    ''' =====================================================================
    ''' <summary>
    ''' Structure for the ExternalOrderHeader
    ''' </summary>
    ''' =====================================================================
    Public Structure TExternalOrderHeaderStruct_V4
        Public Property OrderNumber As Long
        ''' <summary>
        ''' OrderDate and PreferredSupplyDate are non-nullable Date, so a date never set reads as
        ''' Date.MinValue and cannot be told apart from one deliberately set to that value.
        ''' </summary>
        Public Property OrderDate As Date
        Public Property PreferredSupplyDate As Date
        Public Property File As String
        Public Property Make As String
        Public Property Model As String
        Public Property Licenseplate As String
        Public Property VIN As String
        Public Property Remark As String
        Public Property Tag As String
        Public Property DeliveryRELPointerTable As String
        Public Property DeliveryRELPointerCd As String
        Public Property DeliveryRELPointerId As Long
        Public Property SearchMethod As String
        ''' <summary>
        ''' This Boolean is the only member the V4 header has beyond the V3 header; when it is never
        ''' assigned it reads False.
        ''' </summary>
        Public Property HasIncomingImages As Boolean
    End Structure

    ''' =====================================================================
    ''' <summary>
    ''' Structure of the ExternalOrderDetails
    ''' </summary>
    ''' =====================================================================
    Public Structure TExternalOrderDetailsStruct_V4
        ''' <summary>
        ''' Declared as a public field rather than a property, so it stays Nothing until a caller
        ''' assigns a collection, and readers must check before using it. Apart from this, the V4
        ''' detail structure matches V3 member for member.
        ''' </summary>
        Public TExternalOrderTPRPPRPVAStructColl As NorvaTo.STRUCT.TPRPPRPVAStructColl
        Public Property ArticleNumber As String
        Public Property Comment As String
        Public Property Description As String
        Public Property OrderNumber As Long
        Public Property OriginalArticleNumber As String
        Public Property Position As Long
        ''' <summary>
        ''' Quantity and both prices are Decimal, so fractional amounts keep exact base-10 values
        ''' instead of binary floating-point rounding.
        ''' </summary>
        Public Property Quantity As Decimal
        Public Property EndCustomerGrossPrice As Decimal
        Public Property CustomerPurchasePrice As Decimal
    End Structure
    ''' =====================================================================
    ''' <summary>
    ''' Structure for the ExternalOrderHeader
    ''' </summary>
    ''' =====================================================================
    Public Structure TExternalOrderHeaderStruct_V3
        ''' <summary>
        ''' The V3 header has the same members, with the same types and order, as the V2 header.
        ''' </summary>
        Public Property OrderNumber As Long
        Public Property OrderDate As Date
        Public Property PreferredSupplyDate As Date
        Public Property File As String
        Public Property Make As String
        Public Property Model As String
        Public Property Licenseplate As String
        Public Property VIN As String
        Public Property Remark As String
        Public Property Tag As String
        Public Property DeliveryRELPointerTable As String
        Public Property DeliveryRELPointerCd As String
        Public Property DeliveryRELPointerId As Long
        Public Property SearchMethod As String
    End Structure

    ''' =====================================================================
    ''' <summary>
    ''' Structure of the ExternalOrderDetails
    ''' </summary>
    ''' =====================================================================
    Public Structure TExternalOrderDetailsStruct_V3
        ''' <summary>
        ''' In the V3 detail structure this collection field is the only member not also found in
        ''' the V2 detail structure.
        ''' </summary>
        Public TExternalOrderTPRPPRPVAStructColl As NorvaTo.STRUCT.TPRPPRPVAStructColl
        Public Property ArticleNumber As String
        Public Property Comment As String
        Public Property Description As String
        Public Property OrderNumber As Long
        Public Property OriginalArticleNumber As String
        Public Property Position As Long
        Public Property Quantity As Decimal
        Public Property EndCustomerGrossPrice As Decimal
        Public Property CustomerPurchasePrice As Decimal
    End Structure


    Public Structure TExternalOrderImageStruct_V3
        ''' <summary>
        ''' Copying the structure copies only the array reference, so a change to the bytes through
        ''' one copy is seen through the other; the member is Nothing when never set.
        ''' </summary>
        Public Property Image As Byte()
    End Structure

    ''' =====================================================================
    ''' <summary>
    ''' Structure for the ExternalOrderHeader
    ''' </summary>
    ''' =====================================================================
    Public Structure TExternalOrderHeaderStruct_V2
        Public Property OrderNumber As Long
        Public Property OrderDate As Date
        Public Property PreferredSupplyDate As Date
        Public Property File As String
        Public Property Make As String
        Public Property Model As String
        Public Property Licenseplate As String
        Public Property VIN As String
        Public Property Remark As String
        Public Property Tag As String
        Public Property DeliveryRELPointerTable As String
        Public Property DeliveryRELPointerCd As String
        Public Property DeliveryRELPointerId As Long
        Public Property SearchMethod As String
    End Structure

    ''' =====================================================================
    ''' <summary>
    ''' Structure of the ExternalOrderDetails
    ''' </summary>
    ''' =====================================================================
    Public Structure TExternalOrderDetailsStruct_V2
        ''' <summary>
        ''' The V2 detail structure holds only properties, with no collection field.
        ''' </summary>
        Public Property ArticleNumber As String
        Public Property Comment As String
        Public Property Description As String
        Public Property OrderNumber As Long
        Public Property OriginalArticleNumber As String
        Public Property Position As Long
        Public Property Quantity As Decimal
        Public Property EndCustomerGrossPrice As Decimal
        Public Property CustomerPurchasePrice As Decimal
    End Structure


    Public Structure TExternalOrderImageStruct_V2
        ''' <summary>
        ''' Same single byte-array member as TExternalOrderImageStruct_V3, with the same
        ''' shared-reference behaviour on copy.
        ''' </summary>
        Public Property Image As Byte()
    End Structure
End Namespace
