' Extends the V2 layout with a TARTARTICStruct_V1 article and two collections per item, a
' TORDPACKACollStructExt_V3 and a TPRPPRPVAStructColl.
Imports BriteVex.STRUCT
Imports NorvaTo.STRUCT

Namespace STRUCT.EXT
    <Serializable>
    Public Structure TORDORDEDStructExt_V3

        Public TORDORDEDStruct As TORDORDEDStruct
        Public TARTArtic As TARTARTICStruct_V1

        Public HasCommittedPrice As Boolean
        Public HasNotCommittedPrice As Boolean

        Public HasBrutoPrice As Boolean
        Public HasNotBrutoPrice As Boolean

        Public TotalPrice As Decimal

        Public TORDPACKAColl As TORDPACKACollStructExt_V3
        ''' <summary>
        ''' The header structure TORDORDERInfoStructExt_V3 carries its own TPRPPRPVAColl of this
        ''' same type.
        ''' </summary>
        Public TPRPPRPVAColl As TPRPPRPVAStructColl

    End Structure
End Namespace
