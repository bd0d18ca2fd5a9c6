' Holds plain data records for article pricing lookups, a price-list request and an article-group
' row, all declared as Visual Basic structures, so each assignment or pass by value copies every
' field. Most records pair a TGLBReturn field with input values such as brand and article text, a
' nested article record and a set of Decimal prices. The wrapper records combine one priced item
' with a collection record of the same version suffix. No logic runs in any property: each getter
' and setter only reads or writes its private backing field, and the single price-list constructor
' is the only initialisation code. Relations between values, such as a price and its VAT-inclusive
' counterpart, are kept by the code that fills these records, not here.
Imports EvdeTec.STRUCT.TYPES
Imports WellaVan.ENUM
Imports WellaVan.STRUCT
Imports WellaVan.TYPES
Imports BriteVex.STRUCT
Imports BriteVex.STRUCT.TYPES
Imports LyMNM_TYPES.STRUCT

Imports LyPAR_TYPES.STRUCT

Namespace STRUCT.TYPES

#Region "TYPES"

    ''' <summary>
    ''' Record for one looked-up article with net, gross and calculated prices and a discount; the
    ''' Serializable attribute makes runtime serialization include both the public fields and the
    ''' private backing fields of its properties. A newly declared instance has Nothing in both
    ''' strings and 0 in every Decimal until a caller sets them.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVPricingGroupInfoSLTStruct

        ''' <summary>
        ''' A structure read through a property or a function is a copy, so assignments to this
        ''' field must be made on a variable holding the structure or they are lost.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct


        ''' <summary>
        ''' Brand and ArticleInput hold the lookup input exactly as given; the setters store any
        ''' value, including Nothing or an empty string, with no trimming or checks.
        ''' </summary>
        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        ''' <summary>
        ''' Public field like TGLBReturn, so it can be filled member by member on a local variable
        ''' of this structure.
        ''' </summary>
        Public TARTARTICStruct As TARTARTICStruct


        ''' <summary>
        ''' Each price is stored independently; nothing in this structure derives CalculatedPrice
        ''' from NetPrice, GrossPrice or Discount, so callers must set each one themselves.
        ''' </summary>
        Private _NetPrice As Decimal
        Public Property NetPrice() As Decimal
            Get
                Return _NetPrice
            End Get
            Set(ByVal Value As Decimal)
                _NetPrice = Value
            End Set
        End Property

        Private _GrossPrice As Decimal
        Public Property GrossPrice() As Decimal
            Get
                Return _GrossPrice
            End Get
            Set(ByVal Value As Decimal)
                _GrossPrice = Value
            End Set
        End Property

        Private _CalculatedPrice As Decimal
        Public Property CalculatedPrice() As Decimal
            Get
                Return _CalculatedPrice
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPrice = Value
            End Set
        End Property

        ''' <summary>
        ''' Discount is a plain Decimal with no range check; whether it holds a rate or an amount is
        ''' decided by the code that fills it.
        ''' </summary>
        Private _Discount As Decimal
        Public Property Discount() As Decimal
            Get
                Return _Discount
            End Get
            Set(ByVal Value As Decimal)
                _Discount = Value
            End Set
        End Property

    End Structure

    '20240925
    <Serializable()> _
    Public Structure TINVPricingGroupInfoSLTStruct_V2

        ''' <summary>
        ''' Later shape of the single-article pricing record: it identifies the article by
        ''' ArticleName instead of Brand and ArticleInput, nests TARTARTICStruct_V1, has no NetPrice
        ''' and adds VAT-inclusive and scrap values. Because it is a separate type, an instance
        ''' cannot be assigned to or from the other pricing records; values must be copied member by
        ''' member.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct


        Private _ArticleName As String
        Public Property ArticleName() As String
            Get
                Return _ArticleName
            End Get
            Set(ByVal Value As String)
                _ArticleName = Value
            End Set
        End Property


        ''' <summary>
        ''' The nested article type differs from the TARTARTICStruct used by the unsuffixed and _V1
        ''' records, so article data cannot be moved between them by plain assignment.
        ''' </summary>
        Public TARTARTICStruct_V1 As TARTARTICStruct_V1


        ''' <summary>
        ''' Setting GrossPrice does not update GrossPriceInclVat and setting GrossPriceInclVat does
        ''' not update GrossPrice; the same holds for the calculated and scrap pairs below.
        ''' </summary>
        Private _GrossPrice As Decimal
        Public Property GrossPrice() As Decimal
            Get
                Return _GrossPrice
            End Get
            Set(ByVal Value As Decimal)
                _GrossPrice = Value
            End Set
        End Property


        Private _GrossPriceInclVat As Decimal
        Public Property GrossPriceInclVat() As Decimal
            Get
                Return _GrossPriceInclVat
            End Get
            Set(ByVal Value As Decimal)
                _GrossPriceInclVat = Value
            End Set
        End Property


        Private _CalculatedPrice As Decimal
        Public Property CalculatedPrice() As Decimal
            Get
                Return _CalculatedPrice
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPrice = Value
            End Set
        End Property

        Private _CalculatedPriceInclVat As Decimal
        Public Property CalculatedPriceInclVat() As Decimal
            Get
                Return _CalculatedPriceInclVat
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPriceInclVat = Value
            End Set
        End Property

        Private _Discount As Decimal
        Public Property Discount() As Decimal
            Get
                Return _Discount
            End Get
            Set(ByVal Value As Decimal)
                _Discount = Value
            End Set
        End Property

        ''' <summary>
        ''' Among the non-automotive pricing records here, only this one has ScrapValue and
        ''' ScrapValueInclVat, and they follow the same rule of independent storage.
        ''' </summary>
        Private _ScrapValue As Decimal
        Public Property ScrapValue() As Decimal
            Get
                Return _ScrapValue
            End Get
            Set(ByVal Value As Decimal)
                _ScrapValue = Value
            End Set
        End Property

        Private _ScrapValueInclVat As Decimal
        Public Property ScrapValueInclVat() As Decimal
            Get
                Return _ScrapValueInclVat
            End Get
            Set(ByVal Value As Decimal)
                _ScrapValueInclVat = Value
            End Set
        End Property

    End Structure

    ''' <summary>
    ''' Keeps Brand, ArticleInput and the TARTARTICStruct nesting of the first record but replaces
    ''' NetPrice with VAT-inclusive counterparts for the gross and calculated prices. Like the
    ''' others it has no conversion to or from the unsuffixed record.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVPricingGroupInfoSLTStruct_V1

        Public TGLBReturn As TGLBReturnStruct


        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        Public TARTARTICStruct As TARTARTICStruct


        Private _GrossPrice As Decimal
        Public Property GrossPrice() As Decimal
            Get
                Return _GrossPrice
            End Get
            Set(ByVal Value As Decimal)
                _GrossPrice = Value
            End Set
        End Property

        ''' <summary>
        ''' Default is 0, so a reader cannot tell an unset VAT-inclusive price from a real zero
        ''' price.
        ''' </summary>
        Private _GrossPriceInclVat As Decimal
        Public Property GrossPriceInclVat() As Decimal
            Get
                Return _GrossPriceInclVat
            End Get
            Set(ByVal Value As Decimal)
                _GrossPriceInclVat = Value
            End Set
        End Property

        Private _CalculatedPrice As Decimal
        Public Property CalculatedPrice() As Decimal
            Get
                Return _CalculatedPrice
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPrice = Value
            End Set
        End Property

        Private _CalculatedPriceInclVat As Decimal
        Public Property CalculatedPriceInclVat() As Decimal
            Get
                Return _CalculatedPriceInclVat
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPriceInclVat = Value
            End Set
        End Property

        Private _Discount As Decimal
        Public Property Discount() As Decimal
            Get
                Return _Discount
            End Get
            Set(ByVal Value As Decimal)
                _Discount = Value
            End Set
        End Property

    End Structure

    '20221109
    Public Structure TINVPriceListStruct


        ''' <summary>
        ''' Request record holding brand, password and version text together with a nested file-copy
        ''' record. Unlike every other record here it carries no Serializable attribute.
        ''' </summary>
        Public flxTGLBReturn As TGLBReturnStruct

        Private _flxBrand As String
        Public Property flxBrand() As String
            Get
                Return _flxBrand
            End Get
            Set(ByVal value As String)
                _flxBrand = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as an ordinary String and copied along with every copy of the structure.
        ''' </summary>
        Private _flxPassword As String
        Public Property flxPassword() As String
            Get
                Return _flxPassword
            End Get
            Set(ByVal value As String)
                _flxPassword = value
            End Set
        End Property

        ''' <summary>
        ''' Public field, so the constructor's With block below can set its members in place.
        ''' </summary>
        Public flxTFileCopyStruct As TFileCopyStruct

        Private _flxVersion As String
        Public Property flxVersion() As String
            Get
                Return _flxVersion
            End Get
            Set(ByVal value As String)
                _flxVersion = value
            End Set
        End Property


        ''' <summary>
        ''' Visual Basic does not let a structure declare a Sub New without parameters, so this
        ''' constructor takes a Boolean. Calling New TINVPriceListStruct(True) or (False) gives
        ''' strings set to String.Empty and a reset file-copy record, whereas a plain declaration
        ''' leaves the strings as Nothing.
        ''' </summary>
        Public Sub New(ByVal pInitialize As Boolean)

            ' Here you can add initialization code.
            Dim lTGLBReturn As TGLBReturnStruct

            ' lTGLBReturn is never assigned, so both places it is copied to below receive the
            ' default value of TGLBReturnStruct.
            Me.flxBrand = String.Empty
            Me.flxPassword = String.Empty

            ' Replaces any earlier content with a new record before its members are set one by
            ' one; because flxTFileCopyStruct is a field, the With block writes into this
            ' structure rather than into a temporary copy.
            Me.flxTFileCopyStruct = New TFileCopyStruct
            With Me.flxTFileCopyStruct

                .FilePath = String.Empty

                ' An empty array rather than Nothing lets readers take PartData.Length, which is 0
                ' here, without a null check.
                .PartData = New Byte() {}
                ' Index, size and totals all start at 0, so the record counts no data until a
                ' caller sets them.
                .PartIdx = 0
                .PartSize = 0
                ' Receives the same default value as flxTGLBReturn at the end of the constructor.
                .TGLBReturn = lTGLBReturn
                .TotalParts = 0
                .TotalSize = 0

            End With

            ' Setting the strings to String.Empty lets calls such as .Length or .Trim work on a
            ' freshly built instance, which they would not on Nothing.
            Me.flxVersion = String.Empty
            Me.flxTGLBReturn = lTGLBReturn

        End Sub


    End Structure

#End Region

End Namespace

Namespace STRUCT

#Region "STRUCT"

    '20240702
    <Serializable()> _
    Public Structure TINVARTGRStruct

        ''' <summary>
        ''' Row record in the STRUCT namespace; Visual Basic merges this namespace block with the
        ''' file's other blocks, so splitting them changes no type names. Its Int32 members default
        ''' to 0, so an unset priority, mask type or category cannot be told from an explicit 0.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct


        ''' <summary>
        ''' String members default to Nothing, and the setters accept any text, with no length or
        ''' format check on the short code or the mask.
        ''' </summary>
        Private _fldARTBrandShortCode As String
        Public Property fldARTBrandShortCode() As String
            Get
                Return _fldARTBrandShortCode
            End Get
            Set(ByVal Value As String)
                _fldARTBrandShortCode = Value
            End Set
        End Property


        ''' <summary>
        ''' Plain Int32 with no range check; negative values are stored as given.
        ''' </summary>
        Private _fldPriorityId As Int32
        Public Property fldPriorityId() As Int32
            Get
                Return _fldPriorityId
            End Get
            Set(ByVal Value As Int32)
                _fldPriorityId = Value
            End Set
        End Property


        Private _fldMaskType As Int32
        Public Property fldMaskType() As Int32
            Get
                Return _fldMaskType
            End Get
            Set(ByVal Value As Int32)
                _fldMaskType = Value
            End Set
        End Property


        ''' <summary>
        ''' Nothing in this structure checks that fldMask matches fldMaskType; interpreting the pair
        ''' is left to the code that reads the row.
        ''' </summary>
        Private _fldMask As String
        Public Property fldMask() As String
            Get
                Return _fldMask
            End Get
            Set(ByVal Value As String)
                _fldMask = Value
            End Set
        End Property

        Private _fldArticleCategoryId As Int32
        Public Property fldArticleCategoryId() As Int32
            Get
                Return _fldArticleCategoryId
            End Get
            Set(ByVal Value As Int32)
                _fldArticleCategoryId = Value
            End Set
        End Property

        ''' <summary>
        ''' A String with the same unchecked setter as the other members.
        ''' </summary>
        Private _fldDummy50 As String
        Public Property fldDummy50() As String
            Get
                Return _fldDummy50
            End Get
            Set(ByVal Value As String)
                _fldDummy50 = Value
            End Set
        End Property

    End Structure

#End Region

End Namespace

Namespace STRUCT.TYPES

#Region "TYPES"

    ''' <summary>
    ''' Wrapper holding one priced automotive item alongside a collection record of the unsuffixed
    ''' version, plus its own Brand, ArticleInput and TGLBReturn. These Brand and ArticleInput
    ''' values are separate from the nested item's, so setting one does not change the other.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct

        Public TGLBReturn As TGLBReturnStruct


        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        ''' <summary>
        ''' The item and the collection share the wrapper's version; the _V2 and _V3 wrappers below
        ''' switch both to their suffixed types.
        ''' </summary>
        Public TBINVAutomotivePricingGroupInfoSLTStruct As TBINVAutomotivePricingGroupInfoSLTStruct
        Public TBINVAutomotivePricingGroupInfoSLTCollStruct As TBINVAutomotivePricingGroupInfoSLTCollStruct

    End Structure

    ''' <summary>
    ''' Same shape as the unsuffixed wrapper, with both nested members switched to the _V2 item and
    ''' collection types; no conversion exists between wrapper versions.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V2

        Public TGLBReturn As TGLBReturnStruct


        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        Public TBINVAutomotivePricingGroupInfoSLTStruct As TBINVAutomotivePricingGroupInfoSLTStruct_V2
        Public TBINVAutomotivePricingGroupInfoSLTCollStruct As TBINVAutomotivePricingGroupInfoSLTCollStruct_V2

    End Structure

    ''' <summary>
    ''' Third version of the wrapper, identical in members except that the nested item and
    ''' collection are the _V3 types.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V3

        Public TGLBReturn As TGLBReturnStruct


        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        Public TBINVAutomotivePricingGroupInfoSLTStruct As TBINVAutomotivePricingGroupInfoSLTStruct_V3
        Public TBINVAutomotivePricingGroupInfoSLTCollStruct As TBINVAutomotivePricingGroupInfoSLTCollStruct_V3

    End Structure

    ''' <summary>
    ''' Single automotive item: the input brand and article text, a nested TAutomotiveArticleStruct
    ''' and five Decimal amounts including ScrapValue, each stored independently and 0 by default.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVAutomotivePricingGroupInfoSLTStruct

        Public TGLBReturn As TGLBReturnStruct


        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        ''' <summary>
        ''' Public field, so it can be filled member by member on a local variable of this
        ''' structure.
        ''' </summary>
        Public TAutomotiveArticleStruct As TAutomotiveArticleStruct


        ''' <summary>
        ''' NetPrice, GrossPrice and CalculatedPrice are not computed from one another or from
        ''' Discount; a reader of CalculatedPrice gets only what the filling code stored.
        ''' </summary>
        Private _NetPrice As Decimal
        Public Property NetPrice() As Decimal
            Get
                Return _NetPrice
            End Get
            Set(ByVal Value As Decimal)
                _NetPrice = Value
            End Set
        End Property

        Private _GrossPrice As Decimal
        Public Property GrossPrice() As Decimal
            Get
                Return _GrossPrice
            End Get
            Set(ByVal Value As Decimal)
                _GrossPrice = Value
            End Set
        End Property

        Private _CalculatedPrice As Decimal
        Public Property CalculatedPrice() As Decimal
            Get
                Return _CalculatedPrice
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPrice = Value
            End Set
        End Property

        Private _Discount As Decimal
        Public Property Discount() As Decimal
            Get
                Return _Discount
            End Get
            Set(ByVal Value As Decimal)
                _Discount = Value
            End Set
        End Property

        ''' <summary>
        ''' The automotive records have no VAT-inclusive twin for ScrapValue, unlike
        ''' TINVPricingGroupInfoSLTStruct_V2.
        ''' </summary>
        Private _ScrapValue As Decimal
        Public Property ScrapValue() As Decimal
            Get
                Return _ScrapValue
            End Get
            Set(ByVal Value As Decimal)
                _ScrapValue = Value
            End Set
        End Property

    End Structure

    ''' <summary>
    ''' Keeps the price members of the unsuffixed item and changes only the nested article type to
    ''' TAutomotiveArticleStruct_V2.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVAutomotivePricingGroupInfoSLTStruct_V2

        Public TGLBReturn As TGLBReturnStruct


        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        ''' <summary>
        ''' The only member whose type differs from the unsuffixed item, so code that copies between
        ''' versions must handle this record separately.
        ''' </summary>
        Public TAutomotiveArticleStruct As TAutomotiveArticleStruct_V2


        Private _NetPrice As Decimal
        Public Property NetPrice() As Decimal
            Get
                Return _NetPrice
            End Get
            Set(ByVal Value As Decimal)
                _NetPrice = Value
            End Set
        End Property

        Private _GrossPrice As Decimal
        Public Property GrossPrice() As Decimal
            Get
                Return _GrossPrice
            End Get
            Set(ByVal Value As Decimal)
                _GrossPrice = Value
            End Set
        End Property

        Private _CalculatedPrice As Decimal
        Public Property CalculatedPrice() As Decimal
            Get
                Return _CalculatedPrice
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPrice = Value
            End Set
        End Property

        Private _Discount As Decimal
        Public Property Discount() As Decimal
            Get
                Return _Discount
            End Get
            Set(ByVal Value As Decimal)
                _Discount = Value
            End Set
        End Property

        Private _ScrapValue As Decimal
        Public Property ScrapValue() As Decimal
            Get
                Return _ScrapValue
            End Get
            Set(ByVal Value As Decimal)
                _ScrapValue = Value
            End Set
        End Property

    End Structure

    ''' <summary>
    ''' Again identical in prices, with TAutomotiveArticleStruct_V3 as the nested article.
    ''' </summary>
    <Serializable()> _
    Public Structure TBINVAutomotivePricingGroupInfoSLTStruct_V3

        Public TGLBReturn As TGLBReturnStruct


        Private _Brand As String
        Public Property Brand() As String
            Get
                Return _Brand
            End Get
            Set(ByVal Value As String)
                _Brand = Value
            End Set
        End Property

        Private _ArticleInput As String
        Public Property ArticleInput() As String
            Get
                Return _ArticleInput
            End Get
            Set(ByVal Value As String)
                _ArticleInput = Value
            End Set
        End Property


        ''' <summary>
        ''' The _V3 wrapper embeds this item directly, so changing this member's type affects that
        ''' wrapper as well.
        ''' </summary>
        Public TAutomotiveArticleStruct As TAutomotiveArticleStruct_V3


        Private _NetPrice As Decimal
        Public Property NetPrice() As Decimal
            Get
                Return _NetPrice
            End Get
            Set(ByVal Value As Decimal)
                _NetPrice = Value
            End Set
        End Property

        Private _GrossPrice As Decimal
        Public Property GrossPrice() As Decimal
            Get
                Return _GrossPrice
            End Get
            Set(ByVal Value As Decimal)
                _GrossPrice = Value
            End Set
        End Property

        Private _CalculatedPrice As Decimal
        Public Property CalculatedPrice() As Decimal
            Get
                Return _CalculatedPrice
            End Get
            Set(ByVal Value As Decimal)
                _CalculatedPrice = Value
            End Set
        End Property

        Private _Discount As Decimal
        Public Property Discount() As Decimal
            Get
                Return _Discount
            End Get
            Set(ByVal Value As Decimal)
                _Discount = Value
            End Set
        End Property

        ''' <summary>
        ''' Last of the five amounts; like the rest it starts at 0 on a new instance.
        ''' </summary>
        Private _ScrapValue As Decimal
        Public Property ScrapValue() As Decimal
            Get
                Return _ScrapValue
            End Get
            Set(ByVal Value As Decimal)
                _ScrapValue = Value
            End Set
        End Property

    End Structure

#End Region

End Namespace
