' Same shape as TORDORDERInfoStructExt, but its array holds TORDORDEDStructExt_V2 items that carry
' TotalPrice.
Imports WellaVan.STRUCT

Namespace STRUCT.EXT
    <Serializable>
    Public Structure TORDORDERInfoStructExt_V2

        Public TGLBReturn As TGLBReturnStruct

        Public TORDORDERStruct As TORDORDERStruct
        Public TOrderType As Long
        Public TORDORDEDCollStruct() As TORDORDEDStructExt_V2

    End Structure
End Namespace
