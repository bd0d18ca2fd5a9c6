' Adds a header-level TPRPPRPVAStructColl to the V2 shape, and its array holds
' TORDORDEDStructExt_V3 items, each with its own TPRPPRPVAColl.
Imports WellaVan.STRUCT
Imports NorvaTo.STRUCT

Namespace STRUCT.EXT
    <Serializable>
    Public Structure TORDORDERInfoStructExt_V3

        Public TGLBReturn As TGLBReturnStruct

        Public TORDORDERStruct As TORDORDERStruct
        Public TPRPPRPVAColl As TPRPPRPVAStructColl
        Public TOrderType As Long
        Public TORDORDEDCollStruct() As TORDORDEDStructExt_V3

    End Structure
End Namespace
