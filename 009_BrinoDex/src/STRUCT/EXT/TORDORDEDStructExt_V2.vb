' Has the same fields as TORDORDEDStructExt plus TotalPrice, a Decimal that reads 0 until set. The
' paired price flags are still separate Booleans.
Imports BriteVex.STRUCT

Namespace STRUCT.EXT
    <Serializable>
    Public Structure TORDORDEDStructExt_V2

        Public TORDORDEDStruct As TORDORDEDStruct
        Public TARTArtic As TARTARTICStruct

        Public HasCommittedPrice As Boolean
        Public HasNotCommittedPrice As Boolean

        Public HasBrutoPrice As Boolean
        Public HasNotBrutoPrice As Boolean

        Public TotalPrice As Decimal
    End Structure
End Namespace
