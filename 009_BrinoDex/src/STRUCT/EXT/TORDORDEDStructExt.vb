' Wraps one TORDORDEDStruct with an article record and four price flags. Each Has and HasNot pair
' is two independent Booleans, so both start False.
Namespace STRUCT.EXT
    <Serializable>
    Public Structure TORDORDEDStructExt

        Public TORDORDEDStruct As TORDORDEDStruct
        Public TARTArtic As BriteVex.STRUCT.TARTARTICStruct

        Public HasCommittedPrice As Boolean
        Public HasNotCommittedPrice As Boolean

        Public HasBrutoPrice As Boolean
        Public HasNotBrutoPrice As Boolean

    End Structure
End Namespace
