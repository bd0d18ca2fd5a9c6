' Pairs TGLBReturn with a TORDPRPGRStruct array that is Nothing until filled.
Imports WellaVan.STRUCT

Namespace STRUCT
    <Serializable>
    Public Structure TORDPRPGRCollStruct

        Public TGLBReturn As TGLBReturnStruct
        Public TORDPRPGRStructColl() As TORDPRPGRStruct

    End Structure
End Namespace
