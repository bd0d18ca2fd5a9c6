' Declares the value structures that carry article price results, customer pricelist parameters,
' pricelist endpoints and pricelist file data. Every structure holds a TGLBReturnStruct next to
' its own data. The collection structures wrap either a List or an array of item structures.
' Constructors that take pInitialize never read the flag; calling them is what replaces Nothing
' with empty strings, lists and arrays. Structures without such a constructor, or built with the
' implicit parameterless New, keep the runtime defaults: Nothing strings and collections, zero
' numbers and False flags.
Option Explicit On
Option Infer Off

Imports WellaVan.STRUCT
Imports BriteVex.STRUCT
Imports BriteVex.STRUCT.TYPES

Imports EvdeTec.STRUCT.TYPES

Namespace STRUCT.TYPES

    ''' <summary>
    ''' Value type: reading an element from a list gives a copy, so change a copy and store it back
    ''' at its index. Renaming a member of this serializable structure changes its serialized name,
    ''' and data serialized under the old name no longer maps to it.
    ''' </summary>
    <Serializable()>
    Public Structure TINVArticlePriceInfoStruct

        ''' <summary>
        ''' A public field rather than a property, so a caller holding the structure in a variable
        ''' can assign its members directly.
        ''' </summary>
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxTARTARTICStruct_V1 As TARTARTICStruct_V1

        ''' <summary>
        ''' Alternatives use the item structure, which has no alternatives list of its own, so
        ''' nesting stops at one level.
        ''' </summary>
        Public flxTINVArticlePriceInfoAlternativesStructColl As List(Of TINVArticlePriceInfoCollItemStruct)

        Public Property flxArticleName As String
        Public Property flxCalculatedPrice As Decimal
        Public Property flxCalculatedPriceInclVat As Decimal
        Public Property flxDiscount As Decimal
        Public Property flxGrossPrice As Decimal
        Public Property flxGrossPriceInclVat As Decimal
        Public Property flxIsCalculated As Boolean
        Public Property flxMinimumOrderQuantity As Decimal
        Public Property flxMultiply As Boolean
        Public Property flxScrapValue As Decimal
        Public Property flxScrapValueInclVat As Decimal

        ''' <summary>
        ''' pInitialize is never read, so New TINVArticlePriceInfoStruct(False) gives the same
        ''' values as passing True: an empty name, zero prices, a minimum order quantity of 1 and
        ''' Multiply True. The implicit parameterless New instead leaves the name and alternatives
        ''' list Nothing, the quantity 0 and Multiply False.
        ''' </summary>
        Public Sub New(pInitialize As Boolean)
            flxArticleName = String.Empty
            flxCalculatedPrice = Decimal.Zero
            flxCalculatedPriceInclVat = Decimal.Zero
            flxDiscount = Decimal.Zero
            flxGrossPrice = Decimal.Zero
            flxGrossPriceInclVat = Decimal.Zero
            flxIsCalculated = False
            ' The one numeric default that is not zero, so a freshly built item reads as orderable
            ' in single units.
            flxMinimumOrderQuantity = Decimal.One
            flxMultiply = True
            flxScrapValue = Decimal.Zero
            flxScrapValueInclVat = Decimal.Zero
            ' Both nested structures are set to fresh instances here, whatever their own defaults
            ' are.
            flxTARTARTICStruct_V1 = New TARTARTICStruct_V1
            flxTGLBReturn = New TGLBReturnStruct
            ' An empty list rather than Nothing, so Count and For Each work without a null check
            ' on instances made here.
            flxTINVArticlePriceInfoAlternativesStructColl = New List(Of TINVArticlePriceInfoCollItemStruct)
        End Sub

    End Structure

    <Serializable()>
    Public Structure TINVArticlePriceInfoCollStruct

        Public flxTGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Starts as String.Empty after the initializing constructor and as Nothing otherwise, so
        ''' callers that may get either should test both.
        ''' </summary>
        Public Property flxAlternativesRequestUid As String

        ''' <summary>
        ''' Each element is a copy, but copying an element copies only the reference to its
        ''' alternatives list. Adding to the alternatives of a copy therefore also changes the
        ''' element still stored in this list.
        ''' </summary>
        Public flxTINVArticlePriceInfoStructColl As List(Of TINVArticlePriceInfoStruct)

        Public Sub New(pInitialize As Boolean)
            flxTGLBReturn = New TGLBReturnStruct
            flxAlternativesRequestUid = String.Empty
            flxTINVArticlePriceInfoStructColl = New List(Of TINVArticlePriceInfoStruct)
        End Sub

    End Structure

    ''' <summary>
    ''' Same price fields and defaults as TINVArticlePriceInfoStruct, minus the alternatives list.
    ''' </summary>
    <Serializable()>
    Public Structure TINVArticlePriceInfoCollItemStruct

        ''' <summary>
        ''' No list field is declared, so this structure cannot hold further alternatives.
        ''' </summary>
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxTARTARTICStruct_V1 As TARTARTICStruct_V1

        Public Property flxArticleName As String
        Public Property flxCalculatedPrice As Decimal
        Public Property flxCalculatedPriceInclVat As Decimal
        Public Property flxDiscount As Decimal
        Public Property flxGrossPrice As Decimal
        Public Property flxGrossPriceInclVat As Decimal
        Public Property flxIsCalculated As Boolean
        Public Property flxMinimumOrderQuantity As Decimal
        Public Property flxMultiply As Boolean
        Public Property flxScrapValue As Decimal
        Public Property flxScrapValueInclVat As Decimal

        ''' <summary>
        ''' Repeats the defaults of TINVArticlePriceInfoStruct field for field; a change to one
        ''' constructor has to be made in both if the two are to stay alike.
        ''' </summary>
        Public Sub New(pInitialize As Boolean)
            flxArticleName = String.Empty
            flxCalculatedPrice = Decimal.Zero
            flxCalculatedPriceInclVat = Decimal.Zero
            flxDiscount = Decimal.Zero
            flxGrossPrice = Decimal.Zero
            flxGrossPriceInclVat = Decimal.Zero
            flxIsCalculated = False
            flxMinimumOrderQuantity = Decimal.One
            flxMultiply = True
            flxScrapValue = Decimal.Zero
            flxScrapValueInclVat = Decimal.Zero
            flxTARTARTICStruct_V1 = New TARTARTICStruct_V1
            flxTGLBReturn = New TGLBReturnStruct
        End Sub

    End Structure

    ''' <summary>
    ''' Unlike its neighbours it carries no Serializable attribute. It holds the ids and flags for a
    ''' customer pricelist lookup.
    ''' </summary>
    Public Structure TINVCustomerPricelistParamStruct

        Public flxTGLBReturn As TGLBReturnStruct
        Public Property flxBrand As String
        Public Property flxCustomerId As Long
        Public Property flxCategoryId As Long
        Public Property flxINVPRGRP00_ID As Long
        Public Property flxCustomerSpecificPricelist As Boolean
        Public Property flxBrandAllowed As Boolean

        ''' <summary>
        ''' pInitialize is unused; every id starts at 0 and both flags at False.
        ''' </summary>
        Public Sub New(pInitialize As Boolean)
            flxBrand = String.Empty
            flxBrandAllowed = False
            flxCategoryId = 0
            flxCategoryId = 0
            flxCustomerId = 0
            flxCustomerSpecificPricelist = False
            flxINVPRGRP00_ID = 0
            flxTGLBReturn = New TGLBReturnStruct
        End Sub

    End Structure

    ''' <summary>
    ''' Pairs a numeric endpoint id with its endpoint string and a string array.
    ''' </summary>
    <Serializable()>
    Public Structure TINVPricelistEndpointStruct

        Public Property flxEndpointId As Long
        Public Property flxEndpoint As String
        Public flxTGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' An array, not a List; the constructor gives it length 0, so Length and For Each work
        ''' without a null check on initialized instances.
        ''' </summary>
        Public flxBrandCollObs() As String

        Public Sub New(pInitialize As Boolean)
            flxEndpointId = 0
            flxEndpoint = String.Empty
            flxTGLBReturn = New TGLBReturnStruct
            flxBrandCollObs = New String() {}
        End Sub

    End Structure

    <Serializable()>
    Public Structure TINVPricelistEndpointCollStruct

        Public flxTGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' An array of structures: unlike a List, arr(i).flxEndpoint = value changes the stored
        ''' element in place, because an array element is a variable and not a returned copy.
        ''' </summary>
        Public flxTINVPricelistEndpointStructColl() As TINVPricelistEndpointStruct

        Public Sub New(pInitialize As Boolean)
            flxTGLBReturn = New TGLBReturnStruct
            ' A zero-length array, so growing it needs ReDim Preserve or a new array.
            flxTINVPricelistEndpointStructColl = New TINVPricelistEndpointStruct() {}
        End Sub

    End Structure

    ''' <summary>
    ''' No constructor is declared, so Brand, ArticleInput, ArticleCountry and Language start as
    ''' Nothing.
    ''' </summary>
    <Serializable>
    Public Structure TBINVAlternativesPricingGroupInfoSLTStruct
        Public TGLBReturn As TGLBReturnStruct
        Public Property Brand As String
        Public Property ArticleInput As String
        Public Property ArticleCountry As String
        Public Property Language As String
        Public Property TBINVPricingGroupInfoSLTCollStructAlternatives As TBINVPricingGroupInfoSLTCollStruct
    End Structure

    ''' <summary>
    ''' Also not marked Serializable, though TINVPriceListCollStruct_V2 holds an array of it.
    ''' </summary>
    Public Structure TINVPriceListStruct_V2
        Public flxTGLBReturn As TGLBReturnStruct
        Public flxTFileCopyStruct As TFileCopyStruct
        Public Property flxBrand As String
        Public Property flxDateTimeReg As Date
        Public Property flxPassword As String
        Public Property flxVersion As String
        ''' <summary>
        ''' The nested file structure is filled member by member: FilePath empty, PartData a
        ''' zero-length byte array, and PartIdx, PartSize, TotalParts and TotalSize all 0.
        ''' </summary>
        Public Sub New(pInitialize As Boolean)
            flxBrand = String.Empty
            ' Date.MinValue is the same value a Date holds by default.
            flxDateTimeReg = Date.MinValue
            flxPassword = String.Empty
            flxTFileCopyStruct = New TFileCopyStruct
            flxTFileCopyStruct.FilePath = String.Empty
            flxTFileCopyStruct.PartData = New Byte() {}
            flxTFileCopyStruct.PartIdx = 0
            flxTFileCopyStruct.PartSize = 0
            flxTFileCopyStruct.TGLBReturn = New TGLBReturnStruct
            flxTFileCopyStruct.TotalParts = 0
            flxTFileCopyStruct.TotalSize = 0
            flxVersion = String.Empty
            flxTGLBReturn = New TGLBReturnStruct
        End Sub
    End Structure

    '*** new 20170327
    <Serializable>
    Public Structure TINVPriceListCollStruct_V2
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Starts as an empty array after the initializing constructor; without it the array is
        ''' Nothing.
        ''' </summary>
        Public TINVPriceListStructColl_V2() As TINVPriceListStruct_V2
        Public Sub New(pInitialize As Boolean)
            TGLBReturn = New TGLBReturnStruct
            TINVPriceListStructColl_V2 = New TINVPriceListStruct_V2() {}
        End Sub
    End Structure
    '*** end new 20170327

    '*** new 20170522
    <Serializable()> Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4
        Public TGLBReturn As TGLBReturnStruct
        Public Property Brand As String
        Public Property ArticleInput As String
        Public TBINVAutomotivePricingGroupInfoSLTStruct_V4 As TBINVAutomotivePricingGroupInfoSLTStruct_V4
        Public TBINVAutomotivePricingGroupInfoSLTCollStruct_V4 As TBINVAutomotivePricingGroupInfoSLTCollStruct_V4
    End Structure
    ''' <summary>
    ''' Holds the same seven price amounts as the flx price properties above, without the flx
    ''' prefix, and no minimum order quantity or Multiply flag.
    ''' </summary>
    <Serializable()> Public Structure TBINVAutomotivePricingGroupInfoSLTStruct_V4
        Public TGLBReturn As TGLBReturnStruct
        Public Property Brand As String
        Public Property ArticleInput As String
        Public TAutomotiveArticleStruct_V3 As TAutomotiveArticleStruct_V3
        ''' <summary>
        ''' Without a constructor every amount starts at zero.
        ''' </summary>
        Public Property GrossPrice As Decimal
        Public Property GrossPriceInclVat As Decimal
        Public Property CalculatedPrice As Decimal
        Public Property CalculatedPriceInclVat As Decimal
        Public Property Discount As Decimal
        Public Property ScrapValue As Decimal
        Public Property ScrapValueInclVat As Decimal
    End Structure
    '*** end new 20170522

    '*** new 20170614
    <Serializable()> Public Structure TINVPriceListCollStruct
        ''' <summary>
        ''' Holds TINVPriceListStruct elements, not the _V2 type held by TINVPriceListCollStruct_V2.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct
        Public TINVPriceListStructColl() As TINVPriceListStruct
        ''' <summary>
        ''' ByVal is the default passing mode in Visual Basic, so this signature matches the other
        ''' constructors; the flag is again unused.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)
            TGLBReturn = New TGLBReturnStruct
            TINVPriceListStructColl = New TINVPriceListStruct() {}
        End Sub
    End Structure
    '*** end new 20170614

End Namespace
