Imports WellaVan.STRUCT
Imports EvdeTec.ENUMS

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a [TRELRelationInfoStruct] type struct.
    ''' </summary>
    <Serializable()> Public Structure TRELRelationInfoStruct

        ''' <summary>
        ''' TGLBReturn
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' PointerTableCd
        ''' </summary>
        Public PointerTableCd As String

        ''' <summary>
        ''' PointerCd
        ''' </summary>
        Public PointerCd As String

        ''' <summary>
        ''' PointerId
        ''' </summary>
        Public PointerId As Long

        ' BAS Adres

        ''' <summary>
        ''' AddressLine1
        ''' </summary>
        Public AddressLine1 As String


        ''' <summary>
        ''' AddressLine2
        ''' </summary>
        Public AddressLine2 As String

        ''' <summary>
        ''' AddressLine3
        ''' </summary>
        Public AddressLine3 As String

        ''' <summary>
        ''' CityName
        ''' </summary>
        Public CityName As String

        ''' <summary>
        ''' Comment
        ''' </summary>
        Public Comment As String

        ''' <summary>
        ''' CountryIsoCd
        ''' </summary>
        Public CountryIsoCd As String

        ''' <summary>
        ''' CountryName
        ''' </summary>
        Public CountryName As String

        ''' <summary>
        ''' Description
        ''' </summary>
        Public Description As String

        ''' <summary>
        ''' Id
        ''' </summary>
        Public Id As Long

        ''' <summary>
        ''' Name
        ''' </summary>
        Public Name As String

        ''' <summary>
        ''' PostalCode
        ''' </summary>
        Public PostalCode As String

        ''' <summary>
        ''' PostBox
        ''' </summary>
        Public PostBox As String

        ''' <summary>
        ''' State
        ''' </summary>
        Public State As String

        ''' <summary>
        ''' Status
        ''' </summary>
        Public Status As TBASSeachStatusEnum

        ''' <summary>
        ''' Vatcode
        ''' </summary>
        Public VatCode As String

        ''' <summary>
        ''' ExternalEclic
        ''' </summary>
        Public ExternalEclic As String
    End Structure

    ''' <summary>
    ''' This represents a [TRELRelationInfoStruct] type struct.
    ''' </summary>
    <Serializable()> Public Structure TRELRelationInfoStructColl

        ''' <summary>
        ''' TRELRelationInfoStruct
        ''' </summary>
        Public TRELRelationInfoStructColl() As TRELRelationInfoStruct

        ''' <summary>
        ''' TGLBReturn
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

    End Structure
End Namespace
